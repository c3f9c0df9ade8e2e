' Loads a collaborator record into the form by its code, shows the form either modeless or as a
' dialog, and returns the collaborator name held in vColaborador. Both opening functions make the
' same calls in the same order: CargarPuntero, a click on btnPrimero, putting the code into
' txtCodigo, then LeerRegistro("C"). The properties give callers access to the modal flag, the ID
' and the name.
Partial Public Class frmColaboradores
    Inherits System.Windows.Forms.Form

    Public Property frmModal As Boolean
        Get
            Return vfrmModal
        End Get
        Set(value As Boolean)
            vfrmModal = value
        End Set
    End Property

    Public Property ColaboradorID() As Long
        Get
            Return vColaboradorID
        End Get
        Set(ByVal value As Long)
            vColaboradorID = value
        End Set
    End Property

    Public Property Colaborador() As String
        Get
            Return vColaborador
        End Get
        Set(ByVal value As String)
            vColaborador = value
        End Set
    End Property

    Public Function AbrirFicha(ByRef vID As String, ByRef vModal As Boolean) As String
        If vID <> "" Then
            CargarPuntero()
            Me.btnPrimero.PerformClick()
            txtCodigo.Text = vID
            LeerRegistro("C")
        End If
        ' Show returns at once, so the name returned is the one held before the user acts, while
        ' ShowDialog waits until the form closes.
        If vModal = False Then
            Me.Show()
        Else
            Me.ShowDialog()
        End If
        Return (vColaborador)
    End Function

    Public Function AbrirFichaByCodigo(ByRef vCodigo As String, ByRef vModal As Boolean) As String
        If vCodigo <> "" Then
            CargarPuntero()
            Me.btnPrimero.PerformClick()
            txtCodigo.Text = vCodigo
            LeerRegistro("C")
        End If
        If vModal = False Then
            Me.Show()
            Me.BringToFront()
        Else
            Me.BringToFront()
            Me.ShowDialog(Me.ParentForm)
        End If
        Return (vColaborador)
    End Function

    Private Sub NuevoRegistro()
        lblID.Text = "Nuevo"
        ' The ID is zeroed before LeerRegistro("ID") runs, so that read starts from ID 0 for the
        ' new record.
        vColaboradorID = 0

        LeerRegistro("ID")

        Me.txtCodigo.Focus()

    End Sub

    Private Sub PedirPerfil()
        MsgBox("Hay que indicar un perfíl válido")
    End Sub

End Class
