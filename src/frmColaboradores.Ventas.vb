' Backs the sales, contact and mail-settings parts of a collaborator record. CargarVentas builds
' one filter on the collaborator code and uses it for the sales grid and for three totals queries.
' The supervisor profile picks the supervisor commission and liquidation columns, and any other
' profile picks the operator ones. The grid's Tag acts as a busy flag that keeps width saving and
' width restoring apart, and vConsulta keeps the last sales query so printing can run it again.
' The detail buttons open frmColaboradoresLiq, wait until it is ready, then fill it and start its
' search.
Imports System.Windows.Forms.ComboBox
Imports Google.Apis.Calendar.v3.Data

Partial Public Class frmColaboradores
    Inherits Form

    Public rcPuntero As New DataTable
    ''' <summary>
    ''' Holds the last query built by CargarVentas. Printing runs it again so the report uses the
    ''' same data as GridV. It stays empty until CargarVentas has run.
    ''' </summary>
    Private vConsulta As String = ""
    Public vfrmModal As Boolean = True

    Public Sub New()
        rcCltes = New DataTable
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens a settlement view for the current account row. The row count check makes sure
    ''' CurrentRow exists before its Sr and Numero are read.
    ''' </summary>
    Private Sub btnVerCta_Click(sender As Object, e As EventArgs) Handles btnVerCta.Click
        If GridCta.RowCount > 0 Then
            If GridCta.CurrentRow.DataBoundItem("Sr").ToString Is Nothing Then Exit Sub
            Dim vFrm As New frmColaboradoresLiq
            vFrm.Show()
            ' The new form is shown without a modal wait, so this loop pumps messages until its
            ' collaborator combo becomes visible. Its fields are filled and the search is clicked
            ' only after that.
            Do While vFrm.cboColaborador.Visible = False
                Application.DoEvents()
            Loop
            vFrm.txtSr.Text = NoNulos(GridCta.CurrentRow.DataBoundItem("Sr"))
            vFrm.txtNumero.Text = NoNulos(GridCta.CurrentRow.DataBoundItem("Numero"))
            ' Selecting this record's code fixes the collaborator. PerformClick then runs the
            ' search with Sr, Numero and collaborator all set.
            vFrm.cboColaborador.SelectedValue = txtCodigo.Text
            vFrm.btnBuscar.PerformClick()
        End If
    End Sub

    Private Sub btnNIns_Click(sender As Object, e As EventArgs) Handles btnNIns.Click
        cboInspector.SelectedValue = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles _
Button3.Click, Button1.Click
        'Alta / Baja
        Select Case sender.name
            ' Both buttons share this handler, so the sender's name decides which date gets
            ' today's date.
            Case Button1.Name
                FechaAlta.Text = fmtFecha(Now)
                FechaAlta.Focus()
            Case Button3.Name
                FechaBaja.Text = fmtFecha(Now)
                FechaBaja.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Does the same as btnVerCta, but takes Sr and Numero from the current row of GridL.
    ''' </summary>
    Private Sub btnVerLiq_Click(sender As Object, e As EventArgs) Handles btnVerLiq.Click
        If GridL.RowCount > 0 Then
            If GridL.CurrentRow.DataBoundItem("ID").ToString Is Nothing Then Exit Sub
            Dim vFrm As New frmColaboradoresLiq
            vFrm.Show()
            Do While vFrm.cboColaborador.Visible = False
                Application.DoEvents()
            Loop
            vFrm.txtSr.Text = NoNulos(GridL.CurrentRow.DataBoundItem("Sr"))
            vFrm.txtNumero.Text = NoNulos(GridL.CurrentRow.DataBoundItem("Numero"))
            vFrm.cboColaborador.SelectedValue = txtCodigo.Text
            vFrm.btnBuscar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The row colour is set while its Operacion cell is formatted: "L" gives pale green and "P"
    ''' gives beige. Any other code leaves the row's style as it is.
    ''' </summary>
    Private Sub GridCta_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles GridCta.CellFormatting
        If sender.Columns(e.ColumnIndex).Name = "Operacion" Then
            If e.Value Is Nothing = False Then
                Select Case e.Value.ToString
                    Case "L"
                        sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.PaleGreen
                    Case "P"
                        sender.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Beige
                End Select
            End If
        End If
    End Sub

    Private Sub btnFP_Click(sender As Object, e As EventArgs) Handles btnFP.Click
        '--> Nuevo registro
        Dim Fr As New NorviNor.CRM.Mantenimientos.clsMantenimientos
        ' Opens the payment-type maintenance starting at the current choice, or at "" when nothing
        ' is selected. An empty returned id leaves the combo unchanged.
        Dim v_Id As String = Fr.Mantenimiento3C("TiposFP", vvvAplicacion, _
                                                IIf(cboFP.SelectedIndex >= 0, cboFP.SelectedValue, ""))
        If v_Id <> "" Then cboFP.SelectedValue = v_Id
    End Sub

    Private Sub cbCia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboFP.SelectionChangeCommitted, _
cboInspector.SelectionChangeCommitted, cboTratamiento.SelectionChangeCommitted, CboTipoVia.SelectionChangeCommitted
        ' After a choice is committed, focus moves to the field that follows it. Any other sender,
        ' such as CboTipoVia, keeps the focus.
        Select Case sender.name
            Case cboFP.Name
                txtIBAN1.Focus()
            Case cboInspector.Name
                txtDireccion.Focus()
            Case cboTratamiento.Name
                txtNombre.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Fills GridO with the articles of the selected campaign and their commission, percentage and
    ''' price columns. The left join keeps campaign lines that have no matching article, with an
    ''' empty description.
    ''' </summary>
    Private Sub CargarArticulos()
        Dim Mc As String
        Mc = "select t0.Articulo,t1.descripcion as [Descripcion],t0.COpeV,t0.COpeL,t0.CSupV,t0.CSupL,t0.Porcien,T0.Precio "
        Mc = Mc & "  "
        Mc = Mc & " from CampanasAr as t0 left join Articulos as t1 ON t0.Articulo=t1.codigo "
        Mc = Mc & " WHERE Campana = " & preTexto(cboCampana.SelectedValue)
        Mc = Mc & " order by t1.Orden "
        GridO.DataSource = ObtenerDatos(Mc)
        GridO.Focus()
    End Sub

    Private Sub CargarVentas()
        Dim Mc As String = ""
        ' The same WHERE clause, limited to this collaborator, is used by the grid query and by
        ' all three totals. That keeps the four results about the same sales.
        Dim Fc As String = " WHERE "
        Fc = Fc & " ta.Operador=" & preTexto(txtCodigo.Text)
        Mc = "select ta.id,ta.Fecha,t1.Descripcion as [Campaña],tl.Descripcion as [Lista], "
        Mc = Mc & " t2.Nombre as Cliente, t3.Descripcion as [Artículo], t0.Importe as [Vendido], "
        ' Both branches use the same aliases, so the column formatting below works for either
        ' profile.
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " t0.ComSimp as [Comisión], "
            Mc = Mc & " t0.Liqs as [LQ], "
            Mc = Mc & " t0.LiqsSr as [SR], "
            Mc = Mc & " t0.LiqsNr as [Número], "
        Else
            Mc = Mc & " t0.ComOimp as [Comisión], "
            Mc = Mc & " t0.LiqO as [LQ], "
            Mc = Mc & " t0.LiqOSr as [SR], "
            Mc = Mc & " t0.LiqONr as [Número], "
        End If
        Mc = Mc & "ta.Venta,ta.LED as LEAD "
        Mc = Mc & " FROM ((((Ventas as t0 "
        Mc = Mc & " LEFT JOIN Acciones as ta ON T0.IDAccion=ta.ID) "
        Mc = Mc & " LEFT JOIN Campanas as t1 ON Ta.Campana=t1.codigo) "
        Mc = Mc & " LEFT JOIN ListasT as tl ON Ta.Lista=tl.codigo) "
        Mc = Mc & " LEFT JOIN Clientes as t2 ON Ta.ContactoID=t2.ID) "
        Mc = Mc & " LEFT JOIN Articulos as t3 ON Ta.Articulo=t3.codigo "
        Mc = Mc & Fc
        Mc = Mc & " ORDER BY Ta.FECHA"
        ' A non-empty Tag blocks width saving while the grid is being bound. DataBindingComplete
        ' also sets and clears this flag during the binding.
        GridV.Tag = "."
        GridV.DataSource = ObtenerDatos(Mc)
        vConsulta = Mc
        ' The columns are found by their SQL aliases. "c2" shows currency with two decimals and
        ' "n0" shows a whole number.
        If GridV.RowCount > 0 Then
            GridV.Columns("id").Visible = False
            GridV.Columns("Fecha").DefaultCellStyle.Format = "d"
            GridV.Columns("Vendido").DefaultCellStyle.Format = "c2"
            GridV.Columns("Vendido").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns("Comisión").DefaultCellStyle.Format = "c2"
            GridV.Columns("Comisión").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            GridV.Columns("Número").DefaultCellStyle.Format = "n0"
            GridV.Columns("Número").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            GridV.Tag = ""
        End If
        'carga de contadores
        Dim rc As New DataTable
        ' First totals: how many sales have a non-null Importe, and their commission sum, over all
        ' of the collaborator's sales.
        Mc = "SELECT count(Importe) as N, "
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " sum(t0.ComSimp) as [T] "
        Else
            Mc = Mc & " sum(t0.ComOimp) as [T] "
        End If
        Mc = Mc & " from Ventas as t0 left join Acciones as ta ON T0.IDAccion=ta.id "
        Mc = Mc & Fc
        rc = ObtenerDatos(Mc)
        If rc.Rows.Count > 0 Then
            ' A sum over no matching sales comes back null, so it goes through NoNulosN before it
            ' is formatted.
            lblCarteraPnP.Text = Fmt0D(NoNulosN(rc.Rows(0)("N")))
            lblCarteraPIP.Text = Fmt2D(NoNulosN(rc.Rows(0)("T")))
        Else
            lblCarteraPnP.Clear()
            lblCarteraPIP.Clear()
        End If
        ' Second totals: only the sales whose liquidation flag equals vvvTrue.
        Mc = "SELECT count(Importe) as N,  "
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " sum(t0.ComSimp) as [T] "
        Else
            Mc = Mc & " sum(t0.ComOimp) as [T] "
        End If
        Mc = Mc & " from Ventas as t0 left join Acciones as ta ON T0.IDAccion=ta.id "
        Mc = Mc & Fc
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " and t0.LiqS=" & vvvTrue
        Else
            Mc = Mc & " and t0.LiqO=" & vvvTrue
        End If
        rc = ObtenerDatos(Mc)
        If rc.Rows.Count > 0 Then
            numPLqEn.Text = Fmt0D(NoNulosN(rc.Rows(0)("N")))
            numPLqEI.Text = Fmt2D(NoNulosN(rc.Rows(0)("T")))
        Else
            numPLqEn.Clear()
            numPLqEI.Clear()
        End If
        ' Third totals: sales whose flag is not vvvTrue, where isnull counts a flag never set as
        ' 0. With 10 sales, 4 flagged vvvTrue and 6 null or false, the second block shows 4, this
        ' one shows 6, and together they match the 10 above.
        Mc = "SELECT count(Importe) as N,  "
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " sum(t0.ComSimp) as [T] "
        Else
            Mc = Mc & " sum(t0.ComOimp) as [T] "
        End If
        Mc = Mc & " from Ventas as t0 left join Acciones as ta ON T0.IDAccion=ta.id "
        Mc = Mc & Fc
        If cboPerfil.SelectedValue = PerfilSupervisor() Then
            Mc = Mc & " and isnull(t0.LiqS,0)<>" & vvvTrue
        Else
            Mc = Mc & " and isnull(t0.LiqO,0)<>" & vvvTrue
        End If
        rc = ObtenerDatos(Mc)
        If rc.Rows.Count > 0 Then
            numPLqN.Text = Fmt0D(NoNulosN(rc.Rows(0)("N")))
            numPLiqI.Text = Fmt2D(NoNulosN(rc.Rows(0)("T")))
        Else
            numPLqN.Clear()
            numPLiqI.Clear()
        End If
        rc.Dispose()
    End Sub

    ''' <summary>
    ''' Articles are reloaded only when a campaign is selected.
    ''' </summary>
    Private Sub btnActualizarC_Click(sender As Object, e As EventArgs) Handles btnActualizarC.Click
        If IsNothing(cboCampana.SelectedValue) Then Exit Sub
        CargarArticulos()
    End Sub

    Private Sub btnVideo_Click(sender As Object, e As EventArgs)
        MostrarVideo("Colaboradores", "-")
    End Sub

    ''' <summary>
    ''' Reloads the articles each time the selected campaign changes.
    ''' </summary>
    Private Sub cboCampana_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCampana.SelectedIndexChanged
        CargarArticulos()
    End Sub

    Private Sub btnEnviarEmail_Click(sender As Object, e As EventArgs) Handles btnEnviarEmail.Click
        ' Nothing is sent when there is no address.
        If txtEmail.Text = "" Then Exit Sub
        MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vvvUsuCampana, vvvUsuLista, "", vvvUsuExt, 0, "", txtNombre.Text, txtEmail.Text, _
                                  "", "", "", "", False, "", True, "N", False, False)
    End Sub

    Private Sub btnGmail_Click(sender As Object, e As EventArgs) Handles btnGmail.Click
        ' Fills the SMTP fields with a template for a common mail service: port 587 with SSL. The
        ' sender name, address and password are placeholder texts to be overwritten.
        EmailUsu.Text = "Su nombre de remitente"
        EmailDireccion.Text = "su-email@gmail.com"
        EmailPwd.Text = "<escriba su contraseña>"
        EmailServidor.Text = "smtp.gmail.com"
        EmailPuerto.Text = "587"
        EmailSSL.Checked = True
        EmailUsu.Focus()
    End Sub

    Private Sub EmailDireccion_GotFocus(sender As Object, e As EventArgs) Handles _
            EmailDireccion.GotFocus, EmailPwd.GotFocus, EmailPuerto.GotFocus, _
            EmailServidor.GotFocus, EmailCalendario.GotFocus, EmailCta.GotFocus
        ' Highlights the focused mail field and selects its text so typing replaces it. LostFocus
        ' restores vvvColorE.
        sender.backcolor = vvvColorF
        sender.selectall()
    End Sub

    Private Sub EmailCalendario_KeyDown(sender As Object, e As KeyEventArgs) Handles _
            EmailDireccion.KeyDown, EmailPwd.KeyDown, EmailPuerto.KeyDown, EmailServidor.KeyDown, _
            EmailCalendario.KeyDown, EmailCta.KeyDown
        ' Up moves back through Direccion, Cta, Pwd, Servidor, Puerto and Calendario, and leaves
        ' Direccion for txtCodigo. Return moves forward and wraps from Calendario back to
        ' Direccion.
        Select Case e.KeyCode
            Case Keys.Up
                Select Case sender.name
                    Case EmailDireccion.Name
                        txtCodigo.Focus()
                    Case EmailCta.Name
                        EmailDireccion.Focus()
                    Case EmailPwd.Name
                        EmailCta.Focus()
                    Case EmailServidor.Name
                        EmailPwd.Focus()
                    Case EmailPuerto.Name
                        EmailServidor.Focus()
                    Case EmailCalendario.Name
                        EmailPuerto.Focus()
                End Select
            Case Keys.Return
                Select Case sender.name
                    Case EmailDireccion.Name
                        EmailCta.Focus()
                    Case EmailCta.Name
                        EmailPwd.Focus()
                    Case EmailPwd.Name
                        EmailServidor.Focus()
                    Case EmailServidor.Name
                        EmailPuerto.Focus()
                    Case EmailPuerto.Name
                        EmailCalendario.Focus()
                    Case EmailCalendario.Name
                        EmailDireccion.Focus()
                End Select
        End Select
    End Sub

    Private Sub EmailCalendario_LostFocus(sender As Object, e As EventArgs) Handles _
        EmailDireccion.LostFocus, EmailPwd.LostFocus, EmailPuerto.LostFocus, EmailServidor.LostFocus, _
        EmailCalendario.LostFocus, EmailCta.LostFocus
        sender.backcolor = vvvColorE
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles btnCampana.Click

    End Sub

    Private Sub GridV_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles GridV.ColumnWidthChanged
        ' Whenever a column width changes, it saves every column's width under the form and grid
        ' names, unless the Tag flag marks a load in progress.
        If sender.Tag <> "" Then Exit Sub
        For v As Integer = 0 To sender.Columns.Count - 1
            SaveSetting(Me.Name, sender.Name, sender.Columns.Item(v).Name, sender.Columns.Item(v).Width.ToString)
        Next
    End Sub

    Private Sub GridV_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles GridV.DataBindingComplete
        ' Restores each saved width, with a default of 100. The flag stays set for the whole loop:
        ' otherwise each width set would fire ColumnWidthChanged and save every column's current
        ' width over settings not yet restored.
        sender.Tag = "."
        For v As Integer = 0 To GridV.Columns.Count - 1
            sender.Columns.Item(v).Width = GetSetting(Me.Name, sender.Name, sender.Columns.Item(v).Name, "100")
        Next
        sender.Tag = ""
    End Sub

    Private Sub btnImprimirVentas_Click(sender As Object, e As EventArgs) Handles btnImprimirVentas.Click
        ' Printing needs a loaded grid. It reruns vConsulta so the report data matches the columns
        ' shown.
        If GridV.RowCount = 0 Then Exit Sub
        If GridV.Columns.Count = 0 Then Exit Sub
        Dim rc As DataTable = ObtenerDatos(vConsulta)
        Dim Imp As New Impresion.Imprimir
        Imp.ImprimirGrid(vvvAplicacion, "Informe de Ventas", txtNombre.Text, rc, GridV)
        rc.Dispose()
        Imp = Nothing
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Dials txtTelefono through the dialer, using the active switchboard. Button2 does the
        ' same for txtTelefono1.
        If txtTelefono.Text = "" Then Exit Sub
        Dim Mp As New NorviNor.CRM.Dialer.clsDialer
        Mp.Centratita = vvvCentralitaActiva
        Mp.Conexion = strConexion
        Mp.NTelefono = txtTelefono.Text
        Mp.Llamar(txtTelefono.Text, vvvUsu, vvvAplicacion, vvvCentralitaActiva)
        Mp = Nothing
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If txtTelefono1.Text = "" Then Exit Sub
        Dim Mp As New NorviNor.CRM.Dialer.clsDialer
        Mp.Centratita = vvvCentralitaActiva
        Mp.Conexion = strConexion
        Mp.NTelefono = txtTelefono1.Text
        Mp.Llamar(txtTelefono1.Text, vvvUsu, vvvAplicacion, vvvCentralitaActiva)
        Mp = Nothing
    End Sub

    Private Sub btCalendarioColor_Click(sender As Object, e As EventArgs) Handles btCalendarioColor.Click
        If dlColor.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ' Stores the chosen colour as a signed ARGB integer: opaque red gives -65536.
            ' TextChanged then recolours the box from that text.
            txtNuevoCColor.Text = dlColor.Color.ToArgb
        End If
    End Sub

    Private Sub txtNuevoCColor_TextChanged(sender As Object, e As EventArgs) Handles txtNuevoCColor.TextChanged
        Dim argb As Integer
        If Integer.TryParse(txtNuevoCColor.Text, argb) Then
            ' The text holds that integer, which is converted back into a colour, shown opaque as a
            ' text box takes no transparency (typing "1" gives an alpha of 0); text that is no
            ' integer (a lone "-" while typing one) leaves the box white, as an empty one.
            txtNuevoCColor.BackColor = Color.FromArgb(255, Color.FromArgb(argb))
        Else
            txtNuevoCColor.BackColor = Color.White
        End If
    End Sub

    Private Sub btnLiquidar_Click(sender As Object, e As EventArgs) Handles btnLiquidar.Click
        Dim vFrm As New frmColaboradoresLiq
        ' Forms shown with ShowDialog are not disposed when closed, so each one is disposed once
        ' the dialog returns.
        vFrm.ShowDialog()
        vFrm.Dispose()
    End Sub

    Private Sub btnCta_Click(sender As Object, e As EventArgs) Handles btnCta.Click
        Dim vFrm As New frmColaboradoresCta
        vFrm.ShowDialog()
        vFrm.Dispose()
    End Sub

    Private Sub btnIRPF_Click(sender As Object, e As EventArgs) Handles btnIRPF.Click
        Dim vFrm As New frmColaboradoresIRPF
        vFrm.ShowDialog()
        vFrm.Dispose()
    End Sub
End Class
