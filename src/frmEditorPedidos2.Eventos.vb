Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    ''' <summary>Shows the order's customer and takes its surcharge type (TipoRE) and e-mail.</summary>
    Private Sub LeerCliente()
        ' The customer is looked up by its ID, with vIDCLiente bound to the @Id parameter.
        Dim dt As DataTable = DAOPedidos.Datos("SELECT Codigo, Nombre, Alias, Direccion, CP, Poblacion, Provincia, Email, TipoRE FROM Clientes WHERE ID=@Id", "@Id", vIDCLiente)
        ' If no customer matches, a new blank row from the same table is used instead, so the
        ' label assignments below still find every column they read.
        Dim r As DataRow = If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow())
        lblCodigo.Text = NoNulos(r("Codigo")) : lblNombre.Text = NoNulos(r("Nombre")) : lblAlias.Text = NoNulos(r("Alias"))
        lblDireccion.Text = NoNulos(r("Direccion")) : lblCP.Text = NoNulos(r("CP")) : lblPoblacion.Text = NoNulos(r("Poblacion"))
        lblProvincia.Text = NoNulos(r("Provincia")) : lblEmail.Text = NoNulos(r("Email"))
        ' These copies feed other methods: btnEmail_Click sends nothing while vEmail is empty, and
        ' EnviamosEmailVenta passes vNombre and vEmail to the mailer.
        vNombre = lblNombre.Text : vEmail = lblEmail.Text : _PedidoCodigo = lblCodigo.Text : _PedidoProvincia = lblProvincia.Text
        ' A blank TipoRE becomes "N". vClteREQ is the last argument that calcularTotales passes to
        ' Venta.CalcularTotalesConIVA.
        vClteREQ = If(NoNulos(r("TipoRE")) = "", "N", NoNulos(r("TipoRE")))
    End Sub

    ''' <summary>VAT breakdown and total of the order shown, and the quantity totals of its lines.</summary>
    Private Sub calcularTotales()
        Dim nr As Long
        ' If the order number is not numeric, TryParse leaves nr at 0.
        Long.TryParse(txtNumero.Text, nr)
        ' The header fields, the "E" and "C" codes and the customer's surcharge type are passed
        ' here, together with the gridIVA grid and the numImporte control.
        Venta.CalcularTotalesConIVA(gridIVA, numImporte, vComisionO, vComisionOV, vComisions, vComisionSV, Fecha.Text, txtSr.Text, nr, "E", txtPortes.Text, vCampana, vLista, vIDLista, vIDCLiente, "C", vClteREQ)
        Dim c, b As Double
        ' The loop adds up the Cantidad and CBonif columns. For example, two lines with 3 + 1
        ' bonus and 2 + 0 give c = 5, b = 1 and a total of 6.
        For Each r As DataGridViewRow In grid.Rows
            c += NoNulosN(r.Cells("Cantidad").Value) : b += NoNulosN(r.Cells("CBonif").Value)
        Next
        lblCantP.Text = BC.Utils.CantidadFMTTexto(c) : lblBonfT.Text = BC.Utils.CantidadFMTTexto(b) : lblCTotalP.Text = BC.Utils.CantidadFMTTexto(c + b)
        ' The footer shows the line count, such as "(2)", and is empty when there are no lines.
        lblDesPie.Text = If(grid.Rows.Count > 0, "(" & grid.Rows.Count & ")", "")
    End Sub

    Private Sub PrepararGrid()
        ' The grid has no columns until it is bound, and the lookup by "ID" needs bound columns.
        If grid.Columns.Count = 0 Then Exit Sub
        grid.Columns("ID").Visible = False
        For Each c As DataGridViewColumn In grid.Columns
            ' Every column is made read-only, so lines are changed through btmModificar rather
            ' than typed into the grid.
            c.ReadOnly = True
            ' Names are upper-cased before matching. An amount column gets "C" followed by
            ' vvvDecimales, so a value of 2 gives the currency format "C2".
            Select Case c.Name.ToUpper
                Case "COSTE", "VENTA", "BRUTO", "IMP_DTO", "IPV", "IBA", "BASE", "I_IVA", "I_REQ", "IMPORTE" : c.DefaultCellStyle.Format = "C" & vvvDecimales
                Case "CANTIDAD", "CBONIF", "CTOTAL" : c.DefaultCellStyle.Format = "N" & vvvDecimalesC
            End Select
        Next
    End Sub

    Private Sub PreguntaSiGrabarCabecera()
        ' Only Yes saves. Callers go on afterwards in either case.
        If MsgBox("Hay cambios en la cabecera del pedido." & vbCrLf & "¿ Grabarlos ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "CAMBIOS EN PEDIDO") = MsgBoxResult.Yes Then GrabarCabecera()
    End Sub

    ''' <summary>Saves payment method, account, card (encrypted), wholesaler, route, shipping and notes into the order's Ventas row.</summary>
    Private Sub GrabarCabecera()
        ' A header is saved only when the order number is numeric.
        If Not IsNumeric(txtNumero.Text) Then Exit Sub
        Dim v As New DTOAccionFull With {.PedidoSr = txtSr.Text, .PedidoNr = CLng(txtNumero.Text), .IDCliente = vIDCLiente, .Campana = vCampana, .Lista = vLista, .Colaborador = vColaborador,
            .Nota = txtNotaPedido.Text, .FechaEnvio = If(FechaEnvio.Checked, FechaEnvio.Text, ""), .Ruta = NoNulos(cboRutas.SelectedValue), .FP = NoNulos(cboFP.SelectedValue),
            .Tarjeta = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtTarjeta.Text), .Validez = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtValidez.Text), .Autorizacion = txtAutorizacion.Text, .CCV = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtCCV.Text),
            .IBAN1 = txtIBAN1.Text, .IBAN2 = txtIBAN2.Text, .IBAN3 = txtIBAN3.Text, .IBAN4 = txtIBAN4.Text, .IBAN5 = txtIBAN5.Text, .IBAN6 = txtIBAN6.Text,
            .Mayorista = NoNulos(cboMayor.SelectedValue), .CodMayorista = txtMayor.Text, .Portes = BC.Utils.ValidarNumeroenString(txtPortes.Text), .RefPedido = txtRefVenta.Text}
        Dim r As String = DAOVentas.Ventas_UPDATE(v)
        ' Any reply that does not start with "OK" is shown as an error.
        If Mid(r, 1, 2) <> "OK" Then MsgBox(r, MsgBoxStyle.Exclamation, "ERROR ACTUALIZANDO VENTAS")
        ' vCambios is cleared even after an error reply, so closing the form does not ask again.
        vCambios = False
    End Sub

    Private Sub BorrarTemporalPedido(fecha As String, sr As String, nr As String)
        ' CLng throws if nr is not numeric.
        DAOPedidos.ReservasTMP_DeletebyFechaSRNR(fecha, sr, CLng(nr))
    End Sub

    ''' <summary>The order as PDF ("P"), Excel ("E") or on the printer (other), filed under the orders' folder; the file goes into Ventas.ruta.</summary>
    Private Sub imprimirVenta(tipo As String)
        ' Nothing is produced without a numeric order number and at least one line.
        If Not IsNumeric(txtNumero.Text) OrElse grid.Rows.Count = 0 Then Exit Sub
        MiImp.cr.rutaRpt = NoNulos(MiRutaInformes)
        ' The output path is set before printing. It is read back from RutaArchivo afterwards and
        ' stored.
        MiImp.cr.RutaArchivo = Venta.PrepararRutaArchivoPedido(Fecha.Text, vCampana, lblCodigo.Text, lblProvincia.Text, txtSr.Text, txtNumero.Text, tipo, NoNulos(cboFP.SelectedValue), NoNulos(cboMayor.SelectedValue))
        ' The report parameters are "name;value" pairs separated by commas, for example
        ' "Fecha;…,Sr;A,Nr;15".
        Dim par As String = String.Format("Fecha;{0},Sr;{1},Nr;{2}", Fecha.Text, txtSr.Text, txtNumero.Text)
        Select Case tipo
            Case "E" : MiImp.cr.printExcel("rptPedido.rpt", par, False)
            Case "P" : MiImp.cr.printPDF("rptPedido.rpt", par, False)
            Case Else : MiImp.cr.printrpt("rptPedido.rpt", par, False)
        End Select
        vInformeResultado = MiImp.cr.RutaArchivo
        ' The file path is written to the Ventas row that has this series and number.
        DAOPedidos.Ejecuta("UPDATE Ventas SET ruta=@R WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@R", vInformeResultado, "@Sr", txtSr.Text, "@Nr", CLng(txtNumero.Text))
    End Sub

    ''' <summary>E-mails the order's PDF to the customer.</summary>
    Private Sub EnviamosEmailVenta()
        ' The PDF is made first because that call sets vInformeResultado, the file path handed to
        ' EnviarEmail.
        imprimirVenta("P")
        MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vCampana, vLista, "", vvvUsuExt, vIDCLiente, "C", vNombre, vEmail, "", "", String.Format("Pedido {0}-{1}", txtSr.Text, txtNumero.Text), "", False, vInformeResultado, True, "N", False, False)
    End Sub

    Private Sub frmEditorPedidos2_Load(sender As Object, e As EventArgs) Handles Me.Load
        CargarFP()
        CargarMayoristas()
        cboRutas.DisplayMember = "Descripcion" : cboRutas.ValueMember = "Codigo"
        cboRutas.DataSource = ObtenerDatos("select Codigo, Descripcion from Rutas order by Orden, Codigo")
        ' Index -1 leaves no route selected after binding.
        cboRutas.SelectedIndex = -1
        FechaB.Value = Now
        ' The send button appears only when vvvWSemp is not empty.
        btnEnviarPedido.Visible = vvvWSemp <> ""
        ' The form starts with the number -1. btnBorrarPedido_Click rejects numbers of 0 or less.
        txtNumero.Text = "-1"
    End Sub

    Private Sub frmEditorPedidos2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Unsaved header changes are offered for saving. The close is not cancelled whatever the
        ' answer.
        If vCambios Then PreguntaSiGrabarCabecera()
    End Sub

    Private Sub SplitContainer1_Resize(sender As Object, e As EventArgs) Handles SplitContainer1.Resize
        ' On containers wider than 900 pixels, the left pane is set to 420.
        If SplitContainer1.Width > 900 Then SplitContainer1.SplitterDistance = 420
    End Sub

    Private Sub btnBuscarPed_Click(sender As Object, e As EventArgs) Handles btnBuscarPed.Click
        BuscarPedidos()
    End Sub

    Private Sub gridP_SelectionChanged(sender As Object, e As EventArgs) Handles gridP.SelectionChanged
        ' A gridP Tag of "." makes this handler skip, as does having no current row.
        If gridP.Tag = "." OrElse gridP.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = gridP.CurrentRow
        ' Pending changes to the order being left are offered for saving before its fields are
        ' overwritten. vCambios is then cleared, so answering No drops them.
        If vCambios Then PreguntaSiGrabarCabecera()
        vCambios = False
        ' The date is shown as dd/MM/yyyy, or left blank when the cell holds no date.
        Fecha.Text = If(IsDate(r.Cells("Fecha").Value), CDate(r.Cells("Fecha").Value).ToString("dd/MM/yyyy"), "")
        txtSr.Text = NoNulos(r.Cells("SR").Value)
        txtNumero.Text = NoNulosN(r.Cells("Nº").Value).ToString
        ' LeerPedido comes last because it uses the Fecha, series and number set just above.
        LeerPedido()
    End Sub

    Private Sub btmModificar_Click(sender As Object, e As EventArgs) Handles btmModificar.Click
        ' Changing an order needs a loaded customer.
        If vIDCLiente = 0 Then Exit Sub
        ModificarPedido()
    End Sub

    Private Sub btnBorrarPedido_Click(sender As Object, e As EventArgs) Handles btnBorrarPedido.Click
        If Not IsNumeric(txtNumero.Text) OrElse CLng(txtNumero.Text) <= 0 Then Exit Sub
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox(String.Format("Va a borrar el pedido {0}-{1}{2}¿ Seguro ?", txtSr.Text, txtNumero.Text, vbCrLf), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "BORRAR PEDIDO") = MsgBoxResult.No Then Exit Sub
        ' vCambios is cleared first so that deleting does not lead to a save prompt.
        vCambios = False
        borrarPedido()
    End Sub

    Private Sub btnCliente_Click(sender As Object, e As EventArgs) Handles btnCliente.Click
        If vIDCLiente = 0 Then Exit Sub
        Dim xContacto As New CRM.Contactos.Contactos
        ' After the contact is opened, LeerCliente rereads the labels, vEmail and the surcharge
        ' type.
        xContacto.AbrirContacto(vIDCLiente, "C", vvvAplicacion)
        LeerCliente()
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        If vEmail = "" Then Exit Sub
        EnviamosEmailVenta()
    End Sub

    Private Sub btnEnviarPedido_Click(sender As Object, e As EventArgs) Handles btnEnviarPedido.Click
        EnviarPedido()
        ' The order list is reloaded after sending.
        BuscarPedidos()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GrabarCabecera()
        ' The order is reread after saving, so the form shows what was stored.
        LeerPedido()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' "I" matches neither "E" nor "P", so imprimirVenta sends the order to the printer.
        imprimirVenta("I")
    End Sub

    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        imprimirVenta("P")
    End Sub

    Private Sub btnLeerCta_Click(sender As Object, e As EventArgs) Handles btnLeerCta.Click
        LeerCuenta()
        ' Reading an account counts as a header change.
        vCambios = True
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub cboFP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFP.SelectedIndexChanged, cboRutas.SelectedIndexChanged, FechaEnvio.ValueChanged
        ' Only changes made while the control has focus mark the order as changed. Changes made in
        ' code, such as binding or loading, do not.
        If sender.Focused Then vCambios = True
    End Sub

    Private Sub grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles grid.CellFormatting
        ' Lines with a bonus quantity above 0 get a pale green CBonif cell.
        If grid.Columns(e.ColumnIndex).Name = "CBonif" AndAlso NoNulosN(e.Value) > 0 Then e.CellStyle.BackColor = Color.PaleGreen
    End Sub

    Private Sub grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grid.ColumnWidthChanged
        If grid.Tag = "." OrElse IsNothing(e.Column) Then Return
        ' SaveSetting stores the width with Me.Name & "-W-" as the application, the grid name as
        ' the section and the column name as the key. While the grid Tag is ".", widths are not
        ' stored.
        SaveSetting(Me.Name & "-W-", grid.Name, e.Column.Name, e.Column.Width.ToString)
    End Sub

    Private Sub grid_SelectionChanged(sender As Object, e As EventArgs) Handles grid.SelectionChanged
        ' vLinea follows the current row index here, and on cell clicks below.
        If grid.CurrentRow IsNot Nothing Then vLinea = grid.CurrentRow.Index
    End Sub

    ''' <summary>Enter or a click on a line opens the order in the cart to change it.</summary>
    Private Sub grid_KeyDown(sender As Object, e As KeyEventArgs) Handles grid.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : btmModificar.PerformClick()
    End Sub

    Private Sub grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellClick
        If e.RowIndex >= 0 Then vLinea = e.RowIndex
    End Sub

    Private Sub grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellValueChanged
        ' Totals are recalculated on each value change, except while the grid Tag is "." or for
        ' the header row (-1).
        If grid.Tag <> "." AndAlso e.RowIndex >= 0 Then calcularTotales()
    End Sub

    Private Sub lblCantidad_Click(sender As Object, e As EventArgs) Handles lblCantidad.Click
        ' A click on the label does the same as btnSalvarConf.
        btnSalvarConf.PerformClick()
    End Sub

    Private Sub txtBuscarPed_GotFocus(sender As Object, e As EventArgs) Handles txtBuscarPed.GotFocus, txtCodigo.GotFocus, txtDescripcion.GotFocus, txtIBAN1.GotFocus, txtIBAN2.GotFocus, txtIBAN3.GotFocus,
            txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtIBAN6.GotFocus, txtMayor.GotFocus, txtNotaPedido.GotFocus, txtTarjeta.GotFocus
        ' The sender is late-bound, so one handler serves every listed text box.
        sender.BackColor = vvvColorF
        sender.SelectAll()
    End Sub

    Private Sub txtBuscarPed_LostFocus(sender As Object, e As EventArgs) Handles txtBuscarPed.LostFocus, txtCodigo.LostFocus, txtDescripcion.LostFocus, txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus,
            txtIBAN4.LostFocus, txtIBAN5.LostFocus, txtIBAN6.LostFocus, txtMayor.LostFocus, txtNotaPedido.LostFocus, txtTarjeta.LostFocus
        sender.BackColor = vvvColorE
    End Sub

    Private Sub txtBuscarPed_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscarPed.KeyDown
        If e.KeyCode = Keys.Enter Then btnBuscarPed.PerformClick()
    End Sub

    ''' <summary>Enter in an article filter rereads the lines; Enter elsewhere moves to the next field.</summary>
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown, txtDescripcion.KeyDown
        ' Enter rereads the order lines with the current filter.
        If e.KeyCode = Keys.Enter Then LeerPedido()
    End Sub

    Private Sub txtIBAN1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtIBAN6.KeyDown,
            txtNotaPedido.KeyDown, txtRefVenta.KeyDown, txtTarjeta.KeyDown
        ' Multiline boxes keep Enter for new lines. In any other box listed here, Enter moves
        ' focus forward.
        If e.KeyCode = Keys.Enter AndAlso Not sender.Multiline Then SelectNextControl(sender, True, True, True, True)
    End Sub

    Private Sub txtNotaPedido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNotaPedido.KeyPress, txtRefVenta.KeyPress
        ' Any keypress marks the order as changed, even one that leaves the text as it was.
        vCambios = True
    End Sub

    Private Sub txtfiltroMayor_TextChanged(sender As Object, e As EventArgs) Handles txtfiltroMayor.TextChanged
        ' The wholesaler list is reloaded on every change to the filter text.
        CargarMayoristas()
    End Sub
End Class
