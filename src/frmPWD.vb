''' <summary>Asks for the confirmation password kept in Parametrica under claveParametro.</summary>
Public Class frmPWD
    Inherits Form
    ''' <summary>
    ''' Key that Comprobar reads from Parametrica; it must be set before Confirmar is called.
    ''' </summary>
    Public claveParametro As String = ""
    Public texto As String = ""
    Friend lblTexto As New Label With {.Dock = DockStyle.Top, .Height = 40}
    Friend txtPWD As New TextBox With {.Dock = DockStyle.Top, .UseSystemPasswordChar = True}
    Friend WithEvents btnAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Right, .DialogResult = DialogResult.OK}
    Friend WithEvents btnCancelar As New Button With {.Text = "Cancelar", .Dock = DockStyle.Right, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Dim p As New Panel With {.Dock = DockStyle.Bottom, .Height = 28}
        p.Controls.AddRange({btnAceptar, btnCancelar})
        ' Docked controls are laid out starting from the last one added, so lblTexto takes the top
        ' edge first, txtPWD sits just under it, and the button panel stays at the bottom.
        Controls.AddRange({p, txtPWD, lblTexto})
        AcceptButton = btnAceptar : CancelButton = btnCancelar
        Text = "CONFIRMACIÓN" : Size = New Size(420, 150) : StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub

    ''' <summary>True only when the password typed matches the Parametrica value of claveParametro.</summary>
    Public Function Confirmar() As Boolean
        lblTexto.Text = texto
        ' Cancel, Escape or closing the box returns False without reading Parametrica.
        If ShowDialog() <> DialogResult.OK Then Return False
        Return Comprobar()
    End Function

    Friend Function Comprobar() As Boolean
        Dim clave As String = NoNulos(BC.Base.LeeParametro(claveParametro, "S"))
        ' A stored value that comes back empty never confirms, not even when the box is left
        ' empty.
        Return clave <> "" AndAlso txtPWD.Text = clave
    End Function
End Class
