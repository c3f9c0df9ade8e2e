' Drives the list form's filter bar, grid colouring and toolbar buttons. Timer1 and Timer2 run
' only while the form is visible: Timer1 checks expired items and messages, and Timer2 blinks
' btnVencidas. The eight filter combo boxes widen inside the TL layout while focused and shrink
' back to one column on leaving or on a selection; the clear button resets them all and the search
' button calls Mostrar to apply them. The remaining handlers open other forms, help pages or the
' message viewers, or run a key-gated bulk update of listatrabajo.
Imports System.Net.Mail
Imports System.Threading
Imports AsterNET
Imports System.IO
Imports CallariaBase
Imports cti


Partial Public Class frmLista
    Inherits System.Windows.Forms.Form

    Private Structure MiIDContacto
        Dim ID As Long
        Dim Tipo As String
    End Structure

    ''' <summary>
    ''' Each tick first runs CompruebaVencidas and then CompruebaMsg, so both checks repeat at
    ''' Timer1's interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        CompruebaVencidas()
        CompruebaMsg()
    End Sub

    ''' <summary>
    ''' Both timers are stopped as the form closes so that no tick handler runs while it is shutting
    ''' down.
    ''' </summary>
    Private Sub frmLista_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Timer2.Stop()
        Timer1.Stop()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Each tick flips the text colour, so the button alternates red and white; any starting
        ' colour other than white turns white first.
        If btnVencidas.ForeColor = Color.White Then
            btnVencidas.ForeColor = Color.Red
        Else
            btnVencidas.ForeColor = Color.White
        End If
    End Sub


    Private Sub GridO_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles GridO.CellFormatting
        Select Case sender.Columns(e.ColumnIndex).Name
            Case "Etiqueta"
                Dim c As Long
                Dim col As String

                ' The colour comes from the hidden ColorEt cell of the same row; NoNulos turns a
                ' null cell into text before parsing.
                col = NoNulos(sender.Rows(e.RowIndex).Cells("ColorEt").Value)
                ' When TryParse fails, c becomes 0, so an empty or non-numeric value gives a white
                ' background.
                Long.TryParse(col, c)
                ' The stored number is taken as a packed ARGB value, so -65536 (hex FFFF0000)
                ' gives opaque red.
                If c <> 0 Then e.CellStyle.BackColor = Color.FromArgb(c) Else e.CellStyle.BackColor = Color.White

            Case "Prioridad"
                Dim c As Long
                Dim col As String

                ' Same rule as Etiqueta, but the colour is read from the row's ColorPr cell.
                col = NoNulos(sender.Rows(e.RowIndex).Cells("ColorPr").Value)
                Long.TryParse(col, c)

                If c <> 0 Then e.CellStyle.BackColor = Color.FromArgb(c) Else e.CellStyle.BackColor = Color.White

        End Select
    End Sub
    ''' <summary>
    ''' The timers follow visibility, so a hidden form neither polls nor blinks.
    ''' </summary>
    Private Sub frmLista_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Timer1.Start()
            Timer2.Start()
        Else
            Timer1.Stop()
            Timer2.Stop()
        End If
    End Sub


    Private Sub btnRecibidas_Click(sender As Object, e As EventArgs)
        Dim f As New frmPanelLlamadas
        f.Show()
    End Sub

    Private Sub MenuSuperior_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuSuperior.ItemClicked

    End Sub


    ''' <summary>
    ''' A SelectedIndex of -1 leaves each combo with no selection; the grid does not change until
    ''' Mostrar runs again.
    ''' </summary>
    Private Sub btnLimpiarCombos_Click(sender As Object, e As EventArgs) Handles btnLimpiarCombos.Click
        cboZona.SelectedIndex = -1
        cboOrigen.SelectedIndex = -1
        cboActividad.SelectedIndex = -1
        cboTipoClte.SelectedIndex = -1
        cboPrioridad.SelectedIndex = -1
        cboCategoria.SelectedIndex = -1
        cboSituacion.SelectedIndex = -1
        cboTienda.SelectedIndex = -1
    End Sub

    Private Sub btnBuscarCombos_Click(sender As Object, e As EventArgs) Handles btnBuscarCombos.Click
        Mostrar()
    End Sub

    Private Sub cboOrigen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOrigen.SelectedIndexChanged

    End Sub

    Private Sub cboPrioridad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPrioridad.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A focused combo spans two columns of TL, and cboActividad spans three, so longer entries are
    ''' easier to read.
    ''' </summary>
    Private Sub cboPrioridad_GotFocus(sender As Object, e As EventArgs) Handles cboZona.GotFocus, cboActividad.GotFocus, cboOrigen.GotFocus, cboTipoClte.GotFocus, cboPrioridad.GotFocus, cboCategoria.GotFocus, cboSituacion.GotFocus, cboTienda.GotFocus
        Select Case sender.name
            Case cboActividad.Name
                TL.SetColumnSpan(cboActividad, 3)

            Case Else
                TL.SetColumnSpan(sender, 2)
        End Select

    End Sub

    ''' <summary>
    ''' Leaving a combo returns it to a single column.
    ''' </summary>
    Private Sub cboPrioridad_LostFocus(sender As Object, e As EventArgs) Handles cboZona.LostFocus, cboActividad.LostFocus, cboOrigen.LostFocus, cboTipoClte.LostFocus, cboPrioridad.LostFocus, cboCategoria.LostFocus, cboSituacion.LostFocus, cboTienda.LostFocus
        TL.SetColumnSpan(sender, 1)
    End Sub


    ''' <summary>
    ''' A new selection also shrinks the combo back to one column, even while it still has focus.
    ''' </summary>
    Private Sub cboZona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboZona.SelectedIndexChanged, cboActividad.SelectedIndexChanged, cboOrigen.SelectedIndexChanged, cboTipoClte.SelectedIndexChanged, cboPrioridad.SelectedIndexChanged, cboCategoria.SelectedIndexChanged, cboSituacion.SelectedIndexChanged, cboTienda.SelectedIndexChanged
        TL.SetColumnSpan(sender, 1)
    End Sub

    Private Sub cboTipoFiltro_DoubleClick(sender As Object, e As EventArgs) Handles cboTipoFiltro.DoubleClick
        ' Double-clicking the filter type when it reads "Alta Lista" fills the filter box with
        ' today's date as day/month/four-digit year.
        If cboTipoFiltro.Text = "Alta Lista" Then
            txtFiltro.Text = Now.ToString("dd/MM/yyyy")
        End If
    End Sub

    Private Sub btnEditar_Click_1(sender As Object, e As EventArgs) Handles btnEditar.Click
        Dim f As New frmEditorPedidos2
        f.Show()
    End Sub

    Private Sub btnImprimir_Click_1(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ImprimirLista()
    End Sub

    ''' <summary>The operator's softphone: its incoming calls show frmEntrante and open the call screen (Clases.clsPhoner).</summary>
    Public Telefono As Clases.clsPhoner

    Private Sub btnRecibidas_Click_1(sender As Object, e As EventArgs) Handles btnRecibidas.Click
        Dim f As New frmPanelLlamadas
        f.Show()
    End Sub

    Private Sub btnVideos_Click(sender As Object, e As EventArgs) Handles btnVideos.Click
        Dim path As String = "https://vendor.example/recursos/software_call_center_videos/"
        Process.Start(path)
    End Sub

    Private Sub btnManuales_Click(sender As Object, e As EventArgs) Handles btnManuales.Click
        Dim path As String = "https://vendor.example/wiki/software-call-center-listas-de-trabajo-posicion/"
        Process.Start(path)
    End Sub

    Private Sub btnMarcar_Click(sender As Object, e As EventArgs) Handles btnMarcar.Click
        ' The text the user enters is encrypted and compared with a stored value; nothing changes
        ' unless they match.
        Dim clave As Object = InputBox("Clave", "Se requiere clave", "**********")
        Dim Bloqueo As String
        If (NorviNor.CRM.Utils.CriptoUtil.Encriptar(clave)) = "ENCRYPTED_KEY_PLACEHOLDER" Then
            ' This marks as contacted and without response every row that is not yet contacted,
            ' has result code '998' and is not already marked without response. ISNULL treats NULL
            ' flags as 0 and a NULL result as empty.
            Bloqueo = "update listatrabajo set contactado=1,sinrespuesta=1 where isnull(contactado,0)=0 and isnull(resultado,'')='998' and isnull(sinrespuesta,0)=0"
            EjecutaBD(Bloqueo, False)
            ' After the update, btnUltimo's click handler is triggered.
            btnUltimo.PerformClick()
        End If

    End Sub

    Private Sub btnEnviarMSG_Click(sender As Object, e As EventArgs) Handles btnEnviarMSG.Click
        ' Opens the message-sending view with an empty string as its argument.
        NorviNor.CRM.BC.BCMensajes.VerMensajesSend("")
    End Sub

    Private Sub btnMensajes_Click(sender As Object, e As EventArgs) Handles btnMSG.Click
        NorviNor.CRM.BC.BCMensajes.VerMensajes()
    End Sub

    Private Sub cboTodos_Click(sender As Object, e As EventArgs) Handles cboTodos.Click
    End Sub
End Class
