Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Partial Public Class frmEditorPedidos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the header row of the loaded order from Ventas, or an empty new row. GrabarCabecera
    ''' copies its Portes, FechaEnvio, ruta and autorizacion unchanged.
    ''' </summary>
    Private vVenta As DataRow

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmEditorPedidos_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboFP.DisplayMember = "Descripcion" : cboFP.ValueMember = "Codigo"
        ' The code '*' is left out of the payment list. Clearing the selection keeps the combo
        ' blank until an order is read.
        cboFP.DataSource = ObtenerDatos("select codigo,descripcion from TiposFp where codigo<>'*' order by orden,codigo")
        cboFP.SelectedIndex = -1
        CargarMayoristas()
        FechaB.Value = Now
    End Sub

    Private Sub CargarMayoristas()
        cboMayor.DisplayMember = "Nombre" : cboMayor.ValueMember = "Codigo"
        ' Wholesalers are collaborators whose profile has mayorista = 1, and a missing profile
        ' counts as not. The filter text matches anywhere in the name, and each keystroke in
        ' txtfiltroMayor reruns this query.
        cboMayor.DataSource = DAOPedidos.Datos("select t0.codigo, t0.nombre from colaboradores t0 left join Perfiles t1 on t0.perfil=t1.codigo where isnull(t1.mayorista,0)=1 and t0.nombre like @N order by t0.nombre", "@N", "%" & txtfiltroMayor.Text & "%")
    End Sub

    ''' <summary>Orders of the day (or any day) holding the text; with chkValidar only those not yet sent to the ERP.</summary>
    Private Sub BuscarPedidos()
        ' Tag "." tells the SelectionChanged handler to ignore the events raised while the grid is
        ' rebound.
        gridP.Tag = "."
        ' chkValidar picks the query of orders still to be verified. The date text and whether the
        ' date box is checked are passed along with the search text.
        gridP.DataSource = If(chkValidar.Checked, BCPedidos.Pedidos_GetForEditorVerify(FechaB.Text, FechaB.Checked, txtBuscarPed.Text), BCPedidos.Pedidos_GetForEditor(FechaB.Text, FechaB.Checked, txtBuscarPed.Text))
        ' In this single-line If, every statement after Then depends on the INFORME column, so the
        ' date and amount formats are set only when that column exists.
        If gridP.Columns.Contains("INFORME") Then gridP.Columns("INFORME").Visible = False : gridP.Columns("Fecha").DefaultCellStyle.Format = "dd/MM/yyyy" : gridP.Columns("Importe").DefaultCellStyle.Format = "C2"
        gridP.Tag = ""
        ' With Tag cleared, the handler is called directly so that the current row's order loads.
        ' With no orders, the lines grid is emptied.
        If gridP.Rows.Count > 0 Then gridP_SelectionChanged(gridP, EventArgs.Empty) Else grid.DataSource = Nothing
    End Sub

    ''' <summary>Lines and header of the order in Fecha / txtSr / txtNumero.</summary>
    Private Sub LeerPedido()
        ' Pending header edits are written before the fields are overwritten by the order being
        ' read.
        If vCambios Then GrabarCabecera()
        Dim nr As Long
        ' A non-numeric number leaves nr at 0.
        Long.TryParse(txtNumero.Text, nr)
        grid.Tag = "."
        grid.DataSource = DAOPedidos.Reservas_GetbyKey(0, "", 0, "", "1", txtSr.Text, nr)
        For Each c As DataGridViewColumn In grid.Columns
            ' Only quantity and discount can be edited.
            c.ReadOnly = Not {"Cantidad", "Descuento"}.Contains(c.Name)
            If {"ID", "IDLista", "Stock_C", "Stock_U", "F_Entrada", "TIPOLINEA", "Color", "Orden"}.Contains(c.Name) Then c.Visible = False
            ' Amounts use currency format with vvvDecimales digits; for example, 2 gives "C2".
            If {"Precio", "Precio_Hoy", "IDTO", "Bruto", "IPV", "IBA", "Base", "I_IVA", "I_REQ", "Importe"}.Contains(c.Name) Then c.DefaultCellStyle.Format = "C" & vvvDecimales
        Next
        grid.Tag = ""
        Dim v As DataTable = DAOPedidos.Datos("SELECT * FROM Ventas WHERE PedidoSr=@Sr AND PedidoNr=@Nr", "@Sr", txtSr.Text, "@Nr", nr)
        ' With no header row, a new unattached row is used instead. It is all DBNull, so NoNulos
        ' and NoNulosN give blanks and zeros.
        Dim r As DataRow = If(v.Rows.Count > 0, v.Rows(0), v.NewRow())
        vVenta = r
        ' Customer, list, campaign and collaborator are kept in fields for saving, adding articles
        ' and mailing.
        vIDCLiente = NoNulosN(r("IDCliente")) : vIDLista = NoNulosN(r("IdLista")) : vCampana = NoNulos(r("Campana")) : vLista = NoNulos(r("Lista")) : vColaborador = NoNulos(r("Colaborador"))
        cboFP.SelectedValue = NoNulos(r("Fp")) : txtNotaPedido.Text = NoNulos(r("Nota")) : txtRefVenta.Text = NoNulos(r("RefVenta"))
        txtIBAN1.Text = NoNulos(r("IBAN1")) : txtIBAN2.Text = NoNulos(r("IBAN2")) : txtIBAN3.Text = NoNulos(r("IBAN3"))
        txtIBAN4.Text = NoNulos(r("IBAN4")) : txtIBAN5.Text = NoNulos(r("IBAN5")) : txtIBAN6.Text = NoNulos(r("IBAN6"))
        ' Card number, expiry and CCV are stored encrypted and are decrypted only for display;
        ' GrabarCabecera encrypts them back.
        txtTarjeta.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(r("Tarjeta")))
        txtValidez.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(r("Validez"))) : txtCCV.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(r("CCV")))
        cboMayor.SelectedValue = NoNulos(r("Mayorista")) : txtMayor.Text = NoNulos(r("CodMay"))
        LeerCliente()
        calcularTotales()
        ' Loading counts as unchanged, so the form does not save what it has just read.
        vCambios = False
    End Sub

    Private Sub LeerCliente()
        ' Looks the customer up by vIDCLiente. If none is found, a new empty row leaves the labels
        ' blank.
        Dim dt As DataTable = DAOPedidos.Datos("SELECT Codigo, Nombre, Direccion, CP, Poblacion, Provincia, Email, TipoRE FROM Clientes WHERE ID=@Id", "@Id", vIDCLiente)
        Dim r As DataRow = If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow())
        lblCodigo.Text = NoNulos(r("Codigo")) : lblNombre.Text = NoNulos(r("Nombre")) : lblDireccion.Text = NoNulos(r("Direccion"))
        lblCP.Text = NoNulos(r("CP")) : lblPoblacion.Text = NoNulos(r("Poblacion")) : lblProvincia.Text = NoNulos(r("Provincia")) : lblEmail.Text = NoNulos(r("Email"))
        ' An empty surcharge type becomes "N". Only "S" makes btnMasArt store the article's
        ' surcharge percent.
        vNombre = lblNombre.Text : vEmail = lblEmail.Text : _TipoRE = If(NoNulos(r("TipoRE")) = "", "N", NoNulos(r("TipoRE")))
    End Sub

    ''' <summary>Reprices line vLinea: today's price is the price less the discount, then BC.Venta works out gross, base, VAT and surcharge.</summary>
    Private Sub CalcularLinea()
        ' _Calculando is true only while the line is being recalculated.
        _Calculando = True
        ' Dots in Descuento become commas before parsing, so "10.5" reads as "10,5". The
        ' percentage this yields reduces Precio into Precio_Hoy.
        grid.Rows(vLinea).Cells("Precio_Hoy").Value = Venta.NetoDesdepDto(NoNulosN(grid.Rows(vLinea).Cells("Precio").Value), Venta.pDtoDesdeDescuento(Replace(NoNulos(grid.Rows(vLinea).Cells("Descuento").Value), ".", ",")))
        Venta.CalcularLinea(grid, vLinea)
        _Calculando = False
    End Sub

    ''' <summary>Writes line _l back to the order and its totals to the header.</summary>
    Private Sub grabaLinea(_l As Long)
        Dim c = grid.Rows(_l).Cells
        ' Grid columns map to Reservas as follows: Venta and Precio both get Precio, PrecioNeto
        ' gets Precio_Hoy, and the line is found by its ID cell.
        DAOPedidos.Ejecuta("UPDATE Reservas SET CantidadV=@V, CantidadB=@B, Venta=@P, Precio=@P, PrecioNeto=@PN, Descuento=@D, pDto=@pD, IDto=@IDto, Bruto=@Br, IPV=@IPV, IBA=@IBA, Base=@Ba, IIva=@IV, IReq=@IR, Total=@T WHERE Id=@Id",
            "@V", NoNulosN(c("Cantidad").Value), "@B", NoNulosN(c("CBonif").Value), "@P", NoNulosN(c("Precio").Value), "@PN", NoNulosN(c("Precio_Hoy").Value), "@D", NoNulos(c("Descuento").Value),
            "@pD", NoNulosN(c("%DTO").Value), "@IDto", NoNulosN(c("IDTO").Value), "@Br", NoNulosN(c("Bruto").Value), "@IPV", NoNulosN(c("IPV").Value), "@IBA", NoNulosN(c("IBA").Value),
            "@Ba", NoNulosN(c("Base").Value), "@IV", NoNulosN(c("I_IVA").Value), "@IR", NoNulosN(c("I_REQ").Value), "@T", NoNulosN(c("Importe").Value), "@Id", NoNulosN(c("ID").Value))
        ' Header totals are recomputed from the lines after each line write.
        DAOPedidos.TotalesVenta(txtSr.Text, NoNulosN(txtNumero.Text))
    End Sub

    Private Sub calcularTotales()
        ' CalcularTotalesConIVA fills the VAT grid and numImporte for this series and number.
        Venta.CalcularTotalesConIVA(gridIVA, numImporte, vComisionO, vComisionOV, vComisions, vComisionSV, Fecha.Text, txtSr.Text, NoNulosN(txtNumero.Text), "E")
        Dim c, b As Double
        ' Quantities are summed over the grid. For example, Cantidad 2, 1, 4 with CBonif 0, 1, 0
        ' gives 7 sold, 1 bonus and 8 in all.
        For Each r As DataGridViewRow In grid.Rows
            c += NoNulosN(r.Cells("Cantidad").Value) : b += NoNulosN(r.Cells("CBonif").Value)
        Next
        lblCantP.Text = BC.Utils.CantidadFMTTexto(c) : lblBonfT.Text = BC.Utils.CantidadFMTTexto(b) : lblCTotalP.Text = BC.Utils.CantidadFMTTexto(c + b)
        ' The line count shows in brackets, for example "(3)", and is blank when there are no
        ' lines.
        lblDesPie.Text = If(grid.Rows.Count > 0, "(" & grid.Rows.Count & ")", "") : lblImporteP.Text = numImporte.Text
    End Sub

    Private Sub GrabarCabecera()
        ' Without a numeric order number, nothing is saved and vCambios stays set.
        If Not IsNumeric(txtNumero.Text) Then Exit Sub
        ' The header is rebuilt from the form and the fields, with card data encrypted. Values the
        ' form does not edit come from vVenta.
        Dim r = DAOVentas.Ventas_UPDATE(New DTOAccionFull With {.PedidoSr = txtSr.Text, .PedidoNr = CLng(txtNumero.Text), .IDCliente = vIDCLiente, .Campana = vCampana, .Lista = vLista, .Colaborador = vColaborador,
            .Nota = txtNotaPedido.Text, .FP = NoNulos(cboFP.SelectedValue), .Tarjeta = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtTarjeta.Text), .Validez = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtValidez.Text),
            .CCV = NorviNor.CRM.Utils.CriptoUtil.Encriptar(txtCCV.Text), .IBAN1 = txtIBAN1.Text, .IBAN2 = txtIBAN2.Text, .IBAN3 = txtIBAN3.Text, .IBAN4 = txtIBAN4.Text, .IBAN5 = txtIBAN5.Text, .IBAN6 = txtIBAN6.Text,
            .Mayorista = NoNulos(cboMayor.SelectedValue), .CodMayorista = txtMayor.Text, .RefPedido = txtRefVenta.Text,
            .Portes = NoNulosN(vVenta("Portes")), .FechaEnvio = NoNulos(vVenta("FechaEnvio")), .Ruta = NoNulos(vVenta("ruta")), .Autorizacion = NoNulos(vVenta("autorizacion"))})
        ' Any result not starting with "OK" is shown. vCambios is cleared either way, so closing
        ' does not retry a failed save.
        If Mid(r, 1, 2) <> "OK" Then MsgBox(r, MsgBoxStyle.Exclamation, "ERROR ACTUALIZANDO VENTAS")
        vCambios = False
    End Sub

    ''' <summary>The order as PDF ("P"), Excel ("E") or on the printer, filed under the orders' folder.</summary>
    Private Sub ImprimirVenta(tipo As String)
        ' Nothing is printed without an order number or when there are no lines.
        If Not IsNumeric(txtNumero.Text) OrElse grid.Rows.Count = 0 Then Exit Sub
        MiImp.cr.rutaRpt = NoNulos(MiRutaInformes)
        ' The file path is built from the order date, campaign, customer code, province, series,
        ' number, output type, payment and wholesaler.
        MiImp.cr.RutaArchivo = Venta.PrepararRutaArchivoPedido(Fecha.Text, vCampana, lblCodigo.Text, lblProvincia.Text, txtSr.Text, txtNumero.Text, tipo, NoNulos(cboFP.SelectedValue), NoNulos(cboMayor.SelectedValue))
        ' Report parameters are name;value pairs joined by commas, for example "Sr;A" and "Nr;15".
        Dim par As String = String.Format("Fecha;{0},Sr;{1},Nr;{2}", Fecha.Text, txtSr.Text, txtNumero.Text)
        Select Case tipo
            Case "E" : MiImp.cr.printExcel("rptPedido.rpt", par, False)
            Case "P" : MiImp.cr.printPDF("rptPedido.rpt", par, False)
            ' Any other type, such as "I" from btnImprimir, goes to the printer.
            Case Else : MiImp.cr.printrpt("rptPedido.rpt", par, False)
        End Select
        ' The file path is kept in vAdjuntos for EnviamosEmailVenta.
        vAdjuntos = MiImp.cr.RutaArchivo
    End Sub

    Private Sub EnviamosEmailVenta()
        ' The PDF is produced first so that vAdjuntos holds its path as the attachment.
        ImprimirVenta("P")
        MailSMS.EMAIL.EnviarEmail(vvvAplicacion, vCampana, vLista, "", vvvUsuExt, vIDCLiente, "C", vNombre, vEmail, "", "", String.Format("Pedido {0}-{1}", txtSr.Text, txtNumero.Text), "", False, vAdjuntos, True, "N", False, False)
    End Sub

    Private Sub btnBuscarPed_Click(sender As Object, e As EventArgs) Handles btnBuscarPed.Click
        BuscarPedidos()
    End Sub

    Private Sub gridP_SelectionChanged(sender As Object, e As EventArgs) Handles gridP.SelectionChanged
        ' Skipped while the grid is being rebound or when no row is current.
        If gridP.Tag = "." OrElse gridP.CurrentRow Is Nothing Then Exit Sub
        ' Pending header edits belong to the previous order, so they are saved before its series
        ' and number are replaced.
        If vCambios Then GrabarCabecera()
        Dim r As DataGridViewRow = gridP.CurrentRow
        ' A value that is not a date leaves the date blank.
        Fecha.Text = If(IsDate(r.Cells("Fecha").Value), CDate(r.Cells("Fecha").Value).ToString("dd/MM/yyyy"), "")
        txtSr.Text = NoNulos(r.Cells("SR").Value) : txtNumero.Text = NoNulosN(r.Cells("Nº").Value).ToString
        LeerPedido()
    End Sub

    Private Sub btnBuscarArt_Click(sender As Object, e As EventArgs) Handles btnBuscarArt.Click, txtBuscarArt.TextChanged
        ' Typing searches only from two characters on, while the button searches with any text,
        ' even empty.
        If txtBuscarArt.Text.Length < 2 AndAlso sender Is txtBuscarArt Then Exit Sub
        ' Looks up the campaign articles for this customer code whose text matches anywhere.
        GridA.DataSource = DAOArticulos.GetArticulosCampanaClte("", "%" & txtBuscarArt.Text & "%", lblCodigo.Text)
    End Sub

    ''' <summary>Adds the article chosen in GridA to the order as one unit at the campaign price.</summary>
    Private Sub btnMasArt_Click(sender As Object, e As EventArgs) Handles btnMasArt.Click
        ' Needs a chosen article, a numeric order number and a loaded customer.
        If GridA.CurrentRow Is Nothing OrElse Not IsNumeric(txtNumero.Text) OrElse vIDCLiente = 0 Then Exit Sub
        Dim a = GridA.CurrentRow.Cells
        ' The new line gets action 'PV', contact type 'C', one unit sold and no bonus, and today's
        ' article price as sale, list and net price. The surcharge percent is set only for
        ' surcharge type "S", and the date is the order date or, if that is not a date, the
        ' current time.
        DAOPedidos.Ejecuta("INSERT INTO Reservas (IdLista, Accion, Articulo, Colaborador, PedidoSr, PedidoNr, ContactoID, ContactoTipo, Campana, Lista, Fecha, CantidadV, CantidadB, Venta, Precio, PrecioNeto, Descuento, pIva, pReq, tIva, Promo, TipoUni, UniCaja) " &
            "VALUES (@IdLista, 'PV', @Art, @Col, @Sr, @Nr, @Id, 'C', @Campana, @Lista, @F, 1, 0, @P, @P, @P, @D, @pIva, @pReq, @tIva, @Promo, @TU, @UC)", "@IdLista", vIDLista, "@Art", NoNulos(a("Artículo").Value), "@Col", vvvUsu,
            "@Sr", txtSr.Text, "@Nr", CLng(txtNumero.Text), "@Id", vIDCLiente, "@Campana", vCampana, "@Lista", vLista, "@F", If(IsDate(Fecha.Text), CDate(Fecha.Text), Now), "@P", NoNulosN(a("PRECIO_HOY").Value),
            "@D", NoNulos(a("DTO_HOY").Value), "@pIva", NoNulosN(a("%IVA").Value), "@pReq", If(_TipoRE = "S", NoNulosN(a("%REQ").Value), 0), "@tIva", NoNulos(a("tIVA").Value), "@Promo", NoNulos(a("PROMO").Value),
            "@TU", NoNulos(a("TU").Value), "@UC", NoNulosN(a("UD_CAJA").Value))
        ' Reloads so that the new line appears in the grid.
        LeerPedido()
        ' vLinea is set to the last grid row, taken as the line just inserted. That line is then
        ' repriced, written back and totalled.
        vLinea = grid.Rows.Count - 1
        CalcularLinea()
        grabaLinea(vLinea)
        calcularTotales()
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        GrabarCabecera()
    End Sub

    ''' <summary>Deletes the order (lines, header and its sale action), logged line by line.</summary>
    Private Sub btnBorrarPedido_Click(sender As Object, e As EventArgs) Handles btnBorrarPedido.Click
        If Not IsNumeric(txtNumero.Text) Then Exit Sub
        ' DefaultButton2 makes No the default answer.
        If MsgBox(String.Format("Va a borrar el pedido {0}-{1}{2}¿ Seguro ?", txtSr.Text, txtNumero.Text, vbCrLf), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "BORRAR PEDIDO") = MsgBoxResult.No Then Exit Sub
        ' The header and each line are logged before anything is deleted.
        GrabarLog("EDITOR PEDIDOS", "Borrar Pedido (CABECERA)", String.Format("Borrado de Pedido Sr [{0}] Nº [{1}] Cliente [{2}] {3} Total [{4}]", txtSr.Text, txtNumero.Text, lblCodigo.Text, lblNombre.Text, numImporte.Text))
        For Each r As DataGridViewRow In grid.Rows
            GrabarLog("EDITOR PEDIDOS", "Borrar Pedido (líneas)", String.Format("Artículo [{0}] Cantidad V [{1}] Cantidad B [{2}] Importe [{3}]", r.Cells("Artículo").Value, r.Cells("Cantidad").Value, r.Cells("CBonif").Value, r.Cells("Importe").Value))
        Next
        For Each t In {"Reservas", "Ventas", "Acciones"}
            ' Deletes, in this order, the lines, the header and only the 'PV' actions of this
            ' series and number.
            DAOPedidos.Ejecuta("DELETE FROM " & t & " WHERE PedidoSr=@Sr AND PedidoNr=@Nr" & If(t = "Acciones", " AND Articulo='PV'", ""), "@Sr", txtSr.Text, "@Nr", CLng(txtNumero.Text))
        Next
        ' Cleared so that the reload does not write the deleted header back.
        vCambios = False
        BuscarPedidos()
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click, btnPDF.Click
        ImprimirVenta(If(sender Is btnPDF, "P", "I"))
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub frmEditorPedidos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Unsaved header edits are written on close.
        If vCambios Then GrabarCabecera()
    End Sub

    Private Sub cboFP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFP.SelectedIndexChanged
        ' Only a change made while the combo has focus marks the order as changed, so setting it
        ' in LeerPedido does not.
        If cboFP.Focused Then vCambios = True
    End Sub

    Private Sub grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellClick
        ' vLinea follows the clicked line for CalcularLinea.
        If e.RowIndex >= 0 Then vLinea = e.RowIndex
    End Sub

    Private Sub grid_SelectionChanged(sender As Object, e As EventArgs) Handles grid.SelectionChanged
        ' vLinea also follows the current line when it moves by keyboard.
        If grid.CurrentRow IsNot Nothing Then vLinea = grid.CurrentRow.Index
    End Sub

    Private Sub grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles grid.CellFormatting
        Select Case grid.Columns(e.ColumnIndex).Name
            ' Editable columns show white, lines with bonus units green and the rest grey.
            Case "Cantidad", "Descuento" : e.CellStyle.BackColor = Color.White
            Case "CBonif" : If NoNulosN(e.Value) > 0 Then e.CellStyle.BackColor = Color.PaleGreen
            Case Else : e.CellStyle.BackColor = Color.WhiteSmoke
        End Select
    End Sub

    Private Sub grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles grid.ColumnWidthChanged
        ' Widths set while the grid is rebound are not saved. Widths the user changes are stored
        ' per form and column.
        If grid.Tag = "." Then Exit Sub
        SaveSetting(Me.Name, "Grid", e.Column.Name, e.Column.Width.ToString)
    End Sub

    ''' <summary>Delete removes the current line from the order.</summary>
    Private Sub grid_KeyDown(sender As Object, e As KeyEventArgs) Handles grid.KeyDown
        If e.KeyCode <> Keys.Delete OrElse grid.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("¿ Borrar la línea ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENCIÓN") = MsgBoxResult.No Then Exit Sub
        GrabarLog("EDITOR PEDIDOS", "Borrar línea", String.Format("Pedido {0}-{1} Artículo [{2}]", txtSr.Text, txtNumero.Text, grid.CurrentRow.Cells("Artículo").Value))
        ' Removes the line, recomputes the header totals and reads the order again.
        DAOPedidos.Ejecuta("DELETE FROM Reservas WHERE Id=@Id", "@Id", NoNulosN(grid.CurrentRow.Cells("ID").Value))
        DAOPedidos.TotalesVenta(txtSr.Text, NoNulosN(txtNumero.Text))
        LeerPedido()
    End Sub

    Private Sub txtIBAN1_GotFocus(sender As Object, e As EventArgs) Handles txtIBAN1.GotFocus, txtIBAN2.GotFocus, txtIBAN3.GotFocus, txtIBAN4.GotFocus, txtIBAN5.GotFocus, txtIBAN6.GotFocus,
            txtMayor.GotFocus, txtNotaPedido.GotFocus, txtTarjeta.GotFocus
        ' The same focus colour and select-all as in the other forms.
        sender.BackColor = vvvColorF
        sender.SelectAll()
    End Sub

    Private Sub txtIBAN1_LostFocus(sender As Object, e As EventArgs) Handles txtIBAN1.LostFocus, txtIBAN2.LostFocus, txtIBAN3.LostFocus, txtIBAN4.LostFocus, txtIBAN5.LostFocus, txtIBAN6.LostFocus,
            txtMayor.LostFocus, txtNotaPedido.LostFocus, txtTarjeta.LostFocus
        sender.BackColor = vvvColorE
    End Sub

    Private Sub txtIBAN1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIBAN1.KeyDown, txtIBAN2.KeyDown, txtIBAN3.KeyDown, txtIBAN4.KeyDown, txtIBAN5.KeyDown, txtIBAN6.KeyDown,
            txtNotaPedido.KeyDown, txtRefVenta.KeyDown, txtTarjeta.KeyDown
        ' Enter moves on except in multiline boxes, where it belongs to the text. Any key other
        ' than Enter or Tab marks the header as changed.
        If e.KeyCode = Keys.Enter AndAlso Not sender.Multiline Then SelectNextControl(sender, True, True, True, True)
        If e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.Tab Then vCambios = True
    End Sub

    Private Sub txtfiltroMayor_TextChanged(sender As Object, e As EventArgs) Handles txtfiltroMayor.TextChanged
        CargarMayoristas()
    End Sub
End Class
