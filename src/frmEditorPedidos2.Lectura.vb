' Loads one order into the editor form and derives the amounts for a single line. LeerPedido
' queries reservation lines filtered by article code, description, optional date, series and
' number, binds them to grid, then reads the first matching Ventas row into the header controls
' and form-level values and sums its freight. It finishes by refreshing the client, the totals and
' the grid layout, in that order. CalcularLineaParaGrabar reads the row at vLinea into shared
' underscore fields for the saving code. The remaining handlers validate the freight box and store
' or restore column order and widths per grid.
Imports System.ComponentModel
Imports CrystalDecisions

Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    Private Sub LeerPedido()

        ' Unsaved header edits are offered for saving before they are overwritten, and the flag is
        ' then cleared so that loading does not count as an edit.
        If vCambios Then PreguntaSiGrabarCabecera()
        vCambios = False

        Dim sFechaEnvio As String = ""

        Dim sSQL As String
        Dim dt As DataTable

        dt = New DataTable

        ' Column aliases are the names that other code uses to find cells, such as Cantidad,
        ' CMinima, CBonif, Descuento and Coste. CTotal adds sold and bonus quantities, with nulls
        ' counted as 0.
        sSQL = "select t0.id as [ID],"
        sSQL = sSQL & "t0.Modulo as [Módulo], t0.Lote as [Lote],"
        sSQL = sSQL & "t0.Articulo as [Artículo], "
        sSQL = sSQL & "t1.Descripcion as [Descripción],"
        sSQL = sSQL & "isnull(t0.VentaMinima,0) as [CMinima],"
        sSQL = sSQL & "isnull(t0.CantidadV,0) as [Cantidad], "
        sSQL = sSQL & "isnull(t0.CantidadB,0) as [CBonif],"
        sSQL = sSQL & "isnull(t0.CantidadV,0)+isnull(t0.CantidadB,0) as [CTotal],"
        sSQL = sSQL & "isnull(t0.Coste,0) as [Coste],"
        sSQL = sSQL & "isnull(t0.Venta,0) as [Venta], "
        sSQL = sSQL & "isnull(t0.Bruto,0) as [Bruto], "
        sSQL = sSQL & "t0.descuento as [Descuento],"
        sSQL = sSQL & "isnull(t0.pdto,0) as [%DTO],"
        sSQL = sSQL & "isnull(t0.idto,0) as [Imp_DTO],"
        sSQL = sSQL & "isnull(t0.IPV,0) as [IPV],"
        sSQL = sSQL & "isnull(t0.IBA,0) as [IBA],"
        sSQL = sSQL & "isnull(t0.Base,0) as [Base], "
        sSQL = sSQL & "isnull(t0.piva,0) As [%IVA],"
        sSQL = sSQL & "isnull(t0.IIVA,0) as [I_IVA],"
        sSQL = sSQL & "isnull(t0.pReq,0) As [%REQ],"
        sSQL = sSQL & "isnull(t0.IReq,0) as [I_REQ],"
        sSQL = sSQL & "isnull(t0.Total,0) as [Importe],"
        sSQL = sSQL & "isnull(PedidoSR,'') as [SR], isnull(PedidoNR,0) as [Nº Pedido],"
        sSQL = sSQL & "isnull(ti.indice,'') As [GIVA],"
        sSQL = sSQL & "isnull(ti.incluido,0) as [Incluido]"
        sSQL = sSQL & " from ((Reservas As t0 left join Articulos As t1 On t0.articulo=t1.codigo)  "
        sSQL = sSQL & " left join TiposIVA As ti On t1.TipoIva=ti.codigo) "
        sSQL = sSQL & " left join AccionesTipo As ta On t0.Accion=ta.codigo  "
        ' "1=1" lets every optional filter below begin with "and".
        sSQL = sSQL & " Where 1=1  "
        If txtCodigo.Text <> "" Then
            ' Single quotes are doubled so the typed text stays inside the SQL literal. The
            ' surrounding % signs make this a substring match.
            sSQL = sSQL & "  And T0.articulo Like '%" & Replace(txtCodigo.Text, "'", "''") & "%' "
        End If
        If txtDescripcion.Text <> "" Then
            sSQL = sSQL & " and T1.descripcion LIKE '%" & Replace(txtDescripcion.Text, "'", "''") & "%' "
        End If

        If chkFecha.Checked Then
            If IsDate(Fecha.Text) Then
                sSQL = sSQL & " and isnull(Fecha,'')=" & FecSql(Fecha.Text)
            End If
        End If

        ' The series filter is always applied, so an empty box matches lines whose series is null
        ' or empty.
        sSQL = sSQL & " and isnull(PedidoSr,'')='" & Replace(txtSr.Text, "'", "''") & "'"

        Dim nPedido As Long
        ' TryParse guarantees the text is numeric before it is concatenated. Any other text
        ' becomes pedidonr=-1, which matches only lines stored with -1.
        If Long.TryParse(txtNumero.Text, nPedido) Then
            sSQL = sSQL & " and  isnull(pedidonr,0)=" & txtNumero.Text
        Else
            sSQL = sSQL & " and  isnull(pedidonr,0)=-1"
        End If
        sSQL = sSQL & " ORDER BY T1.Orden,t0.articulo"

        Digo("Cargando Artículos")
        dt = ObtenerDatos(sSQL)

        ' grid.Tag is set to "." while the grid is rebuilt. The width handlers in this file skip
        ' saving while their grid's Tag is ".".
        grid.Tag = "."
        grid.DataSource = Nothing


        ' Columns are cleared so they are rebuilt from the new view's schema. With no rows, the
        ' grid stays empty and Paneli stays hidden.
        grid.Columns.Clear()
        grid.Rows.Clear()

        Paneli.Visible = False
        If dt.Rows.Count > 0 Then
            ' The bound view is kept in the form-level dv, so the grid shows the table through it.
            dv = dt.DefaultView

            grid.DataSource = dv
            Paneli.Visible = True

            grid.Visible = True
        End If
        grid.Tag = ""

        Digo("")
        vIDCLiente = 0
        ' Only the FROM and WHERE parts are built here, so that the header SELECT * and the
        ' freight sum below share the same filter. The date is matched on PedidoFe here, not on
        ' Fecha.
        sSQL = ""
        sSQL = sSQL & " from Ventas "
        sSQL = sSQL & " Where 1=1  "

        If chkFecha.Checked Then
            If IsDate(Fecha.Text) Then
                sSQL = sSQL & " and isnull(PedidoFe,'')=" & FecSql(Fecha.Text)
            End If
        End If

        If Long.TryParse(txtNumero.Text, nPedido) Then
            ' Number and series are grouped in one condition, using the same quote doubling as the
            ' line query.
            sSQL = sSQL & " and  (isnull(pedidonr,0)=" & txtNumero.Text & " " & "and isnull(PedidoSr,'')='" & Replace(txtSr.Text, "'", "''") & "'" & ")"
        Else
            sSQL = sSQL & " and  isnull(pedidonr,0)=-1"
        End If
        dt = ObtenerDatos("SELECT * " & sSQL)

        vIDCLiente = 0

        If dt.Rows.Count > 0 Then
            ' The header comes from the first matching row only. A parseable date is rewritten as
            ' dd/MM/yyyy.
            Fecha.Text = NoNulos(dt.Rows(0)("PedidoFe"))
            If IsDate(Fecha.Text) Then
                Fecha.Text = CDate(Fecha.Text).ToString("dd/MM/yyyy")
            End If
            sFechaEnvio = NoNulos(dt.Rows(0)("FechaEnvio"))
            ' An unchecked FechaEnvio means no shipping date. Its Value is set to Now only so the
            ' picker holds a valid date.
            If IsDate(sFechaEnvio) Then
                FechaEnvio.Value = CDate(sFechaEnvio)
                FechaEnvio.Checked = True
            Else
                FechaEnvio.Value = Now
                FechaEnvio.Checked = False
            End If

            ' Fecha.Tag records the date text exactly as it was loaded.
            Fecha.Tag = Fecha.Text

            vColaborador = NoNulos(dt.Rows(0)("Colaborador"))
            vIDLista = NoNulosN(dt.Rows(0)("IDLista"))
            vAccion = NoNulos(dt.Rows(0)("Accion"))
            vCampana = NoNulos(dt.Rows(0)("Campana"))
            vLista = NoNulos(dt.Rows(0)("Lista"))

            cboFP.SelectedValue = NoNulos(dt.Rows(0)("FP"))

            vIDCLiente = NoNulosN(dt.Rows(0)("IDCliente"))
            lblID.Text = vIDCLiente
            txtNotaPedido.Text = NoNulos(dt.Rows(0)("Nota"))
            txtRefVenta.Text = NoNulos(dt.Rows(0)("RefVenta"))
            txtRefERP.Text = NoNulos(dt.Rows(0)("PedidoERP"))
            txtIBAN1.Text = NoNulos(dt.Rows(0)("iban1"))
            txtIBAN2.Text = NoNulos(dt.Rows(0)("iban2"))
            txtIBAN3.Text = NoNulos(dt.Rows(0)("iban3"))
            txtIBAN4.Text = NoNulos(dt.Rows(0)("iban4"))
            txtIBAN5.Text = NoNulos(dt.Rows(0)("iban5"))
            txtIBAN6.Text = NoNulos(dt.Rows(0)("iban6"))
            ' Card number, validity and CCV are passed through CriptoUtil.Desencriptar before they
            ' are shown.
            txtTarjeta.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(dt.Rows(0)("Tarjeta")))
            txtValidez.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(dt.Rows(0)("Validez")))
            txtCCV.Text = NorviNor.CRM.Utils.CriptoUtil.Desencriptar(NoNulos(dt.Rows(0)("CCV")))
            cboMayor.SelectedValue = NoNulos(dt.Rows(0)("Mayorista"))
            txtMayor.Text = NoNulos(dt.Rows(0)("CodMay"))
            cboRutas.SelectedValue = NoNulos(dt.Rows(0)("Ruta"))
        Else
            ' With no header row, every header control and form-level value is reset, so nothing
            ' from the previously loaded order remains.
            cboRutas.SelectedIndex = -1

            FechaEnvio.Value = Now
            FechaEnvio.Checked = False

            vColaborador = 0
            vIDLista = 0
            vAccion = ""
            vCampana = ""
            vLista = ""

            lblID.Text = ""
            cboFP.SelectedIndex = -1
            txtNotaPedido.Text = ""
            txtRefERP.Clear()
            txtRefVenta.Text = ""
            txtIBAN1.Text = ""
            txtIBAN2.Text = ""
            txtIBAN3.Text = ""
            txtIBAN4.Text = ""
            txtIBAN5.Text = ""
            txtIBAN6.Text = ""
            txtTarjeta.Text = ""
            txtValidez.Text = ""
            txtCCV.Text = ""
            cboMayor.SelectedIndex = -1
            txtMayor.Text = ""
        End If
        ' Freight is summed over every matching Ventas row, not just the first. For example,
        ' vvvDecimales = 2 gives format "C2", currency with two decimals.
        dt = ObtenerDatos("SELECT sum(isnull(portes,0)) as Portes " & sSQL)
        If dt.Rows.Count > 0 Then
            txtPortes.Text = Format(NoNulosN(dt.Rows(0)("Portes")), "C" & vvvDecimales.ToString)
        Else
            txtPortes.Text = ""
        End If

        ' The client is read before the totals are calculated, and the grid is prepared last,
        ' after the data and totals are in place.
        LeerCliente()

        calcularTotales()

        dt.Dispose()

        PrepararGrid()

    End Sub

    ''' <summary>
    ''' Reads the row at vLinea and leaves its results in the shared fields _Importe, _Bruto, _Base,
    ''' _IDTO, _pDto, _cantidadB and _cantidadT. A discount containing "%" reduces the amount. A
    ''' discount of the form N+N only recalculates the bonus quantity.
    ''' </summary>
    Private Sub CalcularLineaParaGrabar()

        _cantidad = NoNulosN(grid.Rows(vLinea).Cells("Cantidad").Value)
        _cantidadM = NoNulosN(grid.Rows(vLinea).Cells("CMinima").Value)
        _cantidadB = NoNulosN(grid.Rows(vLinea).Cells("CBonif").Value)
        _descuento = NoNulos(grid.Rows(vLinea).Cells("Descuento").Value)
        _Coste = NoNulosN(grid.Rows(vLinea).Cells("Coste").Value)


        _pDto = 0
        _IDTO = 0
        ' Worked example: quantity 10, cost 5 and discount "10%" give Importe 50, pDto 10, IDTO 5,
        ' final Importe 45 and Base 45.
        _Importe = _cantidad * _Coste
        _Bruto = _Importe
        Dim pos As Integer
        pos = InStr(_descuento, "%") ' comprueba si el descuento es en %
        If pos <> 0 Then  'comprueba si es un porcentaje
            ' A discount that starts with "%" leaves pDto at 0, so no amount is deducted.
            If pos > 1 Then _pDto = Mid(_descuento, 1, pos - 1)
            If _pDto <> 0 Then _IDTO = _Importe * (_pDto / 100)

            _Importe = _Importe - _IDTO
        Else

            'Aqui el tema de las cantidades C+1


            If lblCBonif.Tag <> "." Then

                pos = InStr(_descuento, "+") ' comprueba si el descuento es en N+N 
                ' pos > 1 requires a number before "+". For "3+1" with quantity 7: C1 = 3, C2 = 1,
                ' CB = Int(7/3) = 2, so the bonus is 2. A quantity of 2 is below C1, so the bonus
                ' is 0.
                If pos > 1 Then
                    _C1 = CSng(Mid(_descuento, 1, pos - 1))
                    _C2 = CSng(Mid(_descuento, pos + 1))

                    _CB = Int(_cantidad / _C1)
                    If _cantidad >= _C1 Then

                        _cantidadB = _CB * _C2
                    Else
                        _cantidadB = 0
                    End If
                End If
            End If
        End If

        ' Base subtracts only the percentage discount. An N+N offer changes quantities, not
        ' amounts. _d carries the value into Decimal.Round, which rounds it to 2 decimals.
        _Base = _Bruto - _IDTO
        _d = _Base
        _Base = Decimal.Round(_d, 2)

        ' The total quantity includes the bonus units, whether they were recalculated above or
        ' kept from the grid.
        _cantidadT = _cantidad + _cantidadB

        _d = _Importe
        _Importe = Decimal.Round(_d, 2)
    End Sub

    Private Sub gridP_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridP.CellContentClick

    End Sub

    Private Sub txtPortes_TextChanged(sender As Object, e As EventArgs) Handles txtPortes.TextChanged

    End Sub

    ''' <summary>
    ''' Invalid freight text cancels validation, which keeps focus in the box. Valid text triggers a
    ''' recalculation of the totals.
    ''' </summary>
    Private Sub txtPortes_Validating(sender As Object, e As CancelEventArgs) Handles txtPortes.Validating
        If Not BC.Utils.ValidarNumeroenTextBox(txtPortes, True, "c" & vvvDecimales.ToString) Then
            e.Cancel = True
        Else
            calcularTotales()
        End If
    End Sub

    ''' <summary>
    ''' A key for which SoloDecimales returns 0 is blocked. numero additionally blocks a second
    ''' decimal point.
    ''' </summary>
    Private Sub txtPortes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPortes.KeyPress
        Dim k As Int16
        k = Asc(e.KeyChar)
        k = SoloDecimales(k)
        If k = 0 Then e.Handled = True
        e.Handled = e.Handled Or numero(e, txtPortes)
    End Sub
    ''' <summary>
    ''' Returns True only when the key is "." and the box already contains one. For any other key
    ''' the function ends without Return and yields the Boolean default, False.
    ''' </summary>
    Function numero(e As KeyPressEventArgs, ByRef cajasTexto As TextBox) As Boolean
        If UCase(e.KeyChar) Like "[.]" Then
            If InStr(cajasTexto.Text, ".") > 0 Then Return True Else Return False
        End If
    End Function

    Private Sub txtPortes_GotFocus(sender As Object, e As EventArgs) Handles txtPortes.GotFocus
        txtPortes.BackColor = vvvColorF : txtPortes.SelectAll()
    End Sub

    Private Sub txtPortes_LostFocus(sender As Object, e As EventArgs) Handles txtPortes.LostFocus
        txtPortes.BackColor = vvvColorE
    End Sub

    Private Sub txtPortes_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPortes.KeyDown

        ' Return or Up moves focus on to the order note.
        Select Case e.KeyCode
            Case Keys.Return, Keys.Up
                txtNotaPedido.Focus()
        End Select
    End Sub

    Private Sub btnSelTodo_Click(sender As Object, e As EventArgs) Handles btnSelTodo.Click
        gridP.SelectAll()
    End Sub

    Private Sub btnAnulSel_Click(sender As Object, e As EventArgs) Handles btnAnulSel.Click
        gridP.ClearSelection()
    End Sub

    Private Sub btnExcell_Click(sender As Object, e As EventArgs) Handles btnExcell.Click
        imprimirVenta("E")


    End Sub

    ''' <summary>
    ''' After binding, column order and widths are restored from settings under the form name plus
    ''' "-O-" and "-W-". All three grids share these prefixes and are told apart by grid name.
    ''' </summary>
    Private Sub gridP_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles gridP.DataBindingComplete
        BC.Base.OrderColumnsGrid(Me.Name & "-O-", gridP)
        BC.Base.SetWidthColumnsGrid(Me.Name & "-W-", gridP)
    End Sub

    Private Sub grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles grid.DataBindingComplete
        BC.Base.OrderColumnsGrid(Me.Name & "-O-", grid)
        BC.Base.SetWidthColumnsGrid(Me.Name & "-W-", grid)
    End Sub

    Private Sub gridP_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles gridP.ColumnWidthChanged
        ' Each width change is stored at once, with app name form plus "-W-", section set to the
        ' grid name and key set to the column name. It is skipped during a rebuild and when no
        ' column is given.
        If gridP.Tag = "." Then Return
        If IsNothing(e.Column) Then Return
        SaveSetting(Me.Name & "-W-", gridP.Name, gridP.Columns(e.Column.Name).Name, gridP.Columns(e.Column.Name).Width.ToString)
    End Sub

    Private Sub btnSalvarConf_Click(sender As Object, e As EventArgs) Handles btnSalvarConf.Click
        ' Stores the current layout of grid on demand. The two buttons below do the same for gridP
        ' and for gridIVA.
        BC.Base.SaveOrderColumnsGrid(Me.Name & "-O-", grid)
        BC.Base.SaveWidthColumnsGrid(Me.Name & "-W-", grid)
    End Sub

    Private Sub btnFijarColumnasG1_Click(sender As Object, e As EventArgs) Handles btnFijarColumnasG1.Click
        BC.Base.SaveOrderColumnsGrid(Me.Name & "-O-", gridP)
        BC.Base.SaveWidthColumnsGrid(Me.Name & "-W-", gridP)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        BC.Base.SaveOrderColumnsGrid(Me.Name & "-O-", gridIVA)
        BC.Base.SaveWidthColumnsGrid(Me.Name & "-W-", gridIVA)
    End Sub

    Private Sub gridIVA_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles gridIVA.DataBindingComplete

        BC.Base.OrderColumnsGrid(Me.Name & "-O-", gridIVA)
        BC.Base.SetWidthColumnsGrid(Me.Name & "-W-", gridIVA)

    End Sub

    Private Sub gridIVA_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles gridIVA.ColumnWidthChanged
        If gridIVA.Tag = "." Then Return
        If IsNothing(e.Column) Then Return
        SaveSetting(Me.Name & "-W-", gridIVA.Name, gridIVA.Columns(e.Column.Name).Name, gridIVA.Columns(e.Column.Name).Width.ToString)
    End Sub
End Class
