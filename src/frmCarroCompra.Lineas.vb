' Manages the shopping-cart grid of an order form, where each line is a temporary reservation
' keyed by IDLista, ContactoID and ContactoTipo. Grid events record the current line and save
' column widths, grabaLinea writes one edited row back, and the delete buttons remove a module,
' the selected rows or the whole cart before reloading the grid. calcularTotales rebuilds the
' footer from the stored totals plus portes. The exit button either moves the reservations into an
' existing order (OrigenAcceso "E") or inserts them as a new cart. A Tag value of "." on the form
' or the grid suppresses the event handlers while the Shown handler loads the grid.
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO

Partial Public Class frmCarroCompra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Width changes are skipped while grid.Tag is ".", which the Shown handler sets before
    ''' loading. Otherwise the widths are saved and the table is resized.
    ''' </summary>
    Private Sub grid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles grid.ColumnWidthChanged
        Try
            If grid.Tag = "." Then
                Exit Sub
            End If
            SalvarAnchoColumnas()
            DimensionaTabla()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Records the current row index in Linea and, when opcSTA is checked, shows stock for that
    ''' row. Each guard returns early while the form or grid is flagged with "." or no row is
    ''' current.
    ''' </summary>
    Private Sub grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grid.SelectionChanged
        Try
            If Me.Tag = "." Then
                Exit Sub
            End If
            If IsNothing(grid) Then
                Exit Sub
            End If
            If grid.Tag = "." Then
                Exit Sub
            End If
            If IsNothing(grid.CurrentRow) Then
                Exit Sub
            End If

            Dim Lin As Long
            Linea = -1
            Lin = CType(grid.CurrentRow.Index, Long)
            Linea = Lin
            If opcSTA.Checked Then
                MuestraStockPedidoGrid(Lin)
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' In edit mode, "No" discards the temporary reservations for the order's date, series and
    ''' number, and "Yes" writes them into that order. Both branches only hide the form with
    ''' DialogResult OK. The new-cart path instead closes and disposes the form. In both paths a
    ''' "KO" result is only shown as a warning, and the form still exits.
    ''' </summary>
    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Dim P2 As String
        Dim P3 As String

        If OrigenAcceso = "E" Then
            P2 = String.Format("Sustituir las líneas del Pedido existente {0} " &
                            "por las nuevas del carro de compra", vbCrLf)
            If MsgBox(P2, MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                   "CONFIRMACIÓN DE MODIFICACIÓN PEDIDO") = vbNo Then
                ' borrar reservas TMP
                DAO.DAOPedidos.ReservasTMP_DeletebyFechaSRNR(PedidoFecha, PedidoSr, PedidoNR)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Hide()
            Else
                ' The validation format is "C" followed by the decimal count, e.g. "C2" when
                ' vvvDecimales is 2. Text that is still not numeric afterwards sets Portes to 0.
                BC.Utils.ValidarNumeroenTextBox(txtPortes, True, "C" & modFunciones.vvvDecimales.ToString)
                If IsNumeric(txtPortes.Text) Then
                    Portes = CDbl(txtPortes.Text)
                Else
                    Portes = 0
                End If
                Digo("Grabando pedido")
                P3 = DAO.DAOPedidos.ReservasTMP_UPDATEReservasbyFechaSRNR(IDLista, ContactoID, ContactoTipo, _campana, _lista, _operador, PedidoFecha, PedidoSr, PedidoNR)
                If Mid(P3, 1, 2) = "KO" Then
                    BC.Avisos.Exclamacion(P3, "ERROR MODIFICANDO PEDIDO")
                End If


                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Hide()
            End If
        Else
            ' Answering No leaves the form open and saves nothing.
            If MsgBox("¿ Seguro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
               "Salir del carro de compra") = vbNo Then Exit Sub

            Digo("Grabando pedido")
            Dim _p As String
            _p = DAO.DAOPedidos.ReservasTMP_INSERTinReservasbyKEY(IDLista, ContactoID, ContactoTipo, _campana, _lista, _operador)
            If Mid(_p, 1, 2) = "KO" Then
                BC.Avisos.Exclamacion(_p, "ERROR CREANDO CARRO DE COMPRA")
            End If

            Me.Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The caller's _l is overwritten with the current row index, so the argument's incoming value
    ''' is ignored and the caller gets back the row that was saved. Venta.CalcularLinea runs before
    ''' any cell is read, so the DTO takes the values as they are after it runs.
    ''' </summary>
    Private Sub grabaLinea(ByRef _l As Long)
        Try
            _l = grid.CurrentRow.Index
            ' Cargo Campos para Update 
            Linea = _l
            Dim _msg As String = ""
            Dim Regis As New DTO.DTOReserva

            Venta.CalcularLinea(grid, _l)

            ' The ID cell selects which temporary reservation row the update targets.
            Regis.Id = NoNulosN(grid.Rows(_l).Cells("ID").Value)

            Regis.CantidadV = NoNulosN(grid.Rows(_l).Cells("Cantidad").Value)
            Regis.CantidadB = NoNulosN(grid.Rows(_l).Cells("CBonif").Value)
            Regis.Precio = NoNulosN(grid.Rows(_l).Cells("Precio").Value)
            ' PrecioNeto is taken from the PRECIO_HOY column, not from a column of the same name.
            Regis.PrecioNeto = NoNulosN(grid.Rows(_l).Cells("PRECIO_HOY").Value)
            Regis.Bruto = NoNulosN(grid.Rows(_l).Cells("Bruto").Value)
            Regis.pDto = NoNulosN(grid.Rows(_l).Cells("%DTO").Value)
            Regis.IDto = NoNulosN(grid.Rows(_l).Cells("IDTO").Value)
            Regis.Base = NoNulosN(grid.Rows(_l).Cells("Base").Value)
            Regis.pIva = NoNulosN(grid.Rows(_l).Cells("pIVA").Value)
            Regis.IIva = NoNulosN(grid.Rows(_l).Cells("I_IVA").Value)
            Regis.pReq = NoNulosN(grid.Rows(_l).Cells("pREQ").Value)
            Regis.IReq = NoNulosN(grid.Rows(_l).Cells("I_REQ").Value)
            ' Descuento and Promo are read as text through NoNulos. Every other field uses
            ' NoNulosN.
            Regis.Descuento = NoNulos(grid.Rows(_l).Cells("Descuento").Value)
            Regis.Promo = NoNulos(grid.Rows(_l).Cells("Promo").Value)
            Regis.Total = NoNulosN(grid.Rows(_l).Cells("Importe").Value)

            _msg = DAO.DAOPedidos.ReservasTMP_UpdateLinea(Regis)
            ' Only a result beginning with "OK" counts as success. Anything else is shown as the
            ' error text.
            If Mid(_msg, 1, 2) = "OK" Then
            Else
                BC.Avisos.Exclamacion(_msg, "ERROR GRABANDO LÍNEA")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Flags the grid with "." before loading so width changes are not saved, and builds the
    ''' caption from Me.Tag as a prefix. Me.Tag is cleared at the end, so grid_SelectionChanged,
    ''' which stops only while Me.Tag is ".", runs normally from then on.
    ''' </summary>
    Private Sub frmPedido_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        grid.Tag = "."
        GV.Tag = "."
        Me.Text = Me.Tag + " Cliente [" + Nemonico.ToString + "] [" + NombreCliente + "] "
        GV.Tag = ""


        If Not IsNothing(rc) Then
            rc.Rows.Clear()
        End If
        txtPortes.Text = FormatCurrency(Portes, 2)
        ' With TipoRE "S", the tooltip shows IVA plus REQ for portes: with 21 and 5 it reads
        ' "Portes +(26%)". Otherwise it shows IVA alone.
        If TipoRE = "S" Then
            ToolTip1.SetToolTip(lblPortes, "Portes +(" & (modFunciones.vvvIVAPortes + modFunciones.vvvREQPortes).ToString & "%)")
        Else
            ToolTip1.SetToolTip(lblPortes, "Portes +(" & modFunciones.vvvIVAPortes.ToString & "%)")
        End If

        ' Portes can be edited only when editing an existing order, the same path in which
        ' btnSalir reads txtPortes into Portes.
        If OrigenAcceso = "E" Then
            txtPortes.BackColor = Color.White
            txtPortes.ReadOnly = False
        Else
            txtPortes.BackColor = Color.PaleGoldenrod
            txtPortes.ReadOnly = True
        End If

        btnCompStock.Enabled = modFunciones.vvvShowStockShopingCart
        opcSTA.Enabled = modFunciones.vvvShowStockShopingCart
        btnComprobarStock.Enabled = modFunciones.vvvShowStockShopingCart
        btnVPModulo.Enabled = modFunciones.vvvShowModulosShoppingCart

        dv = rc.DefaultView

        GV.DataSource = Nothing
        Me.CargarRejillaCompra()
        ' Visible GV columns take their widths from saved settings under this form's name, section
        ' "GV", keyed by column name, with 100 as the default. The grid's width handler does not
        ' fire for GV, so these assignments are not saved back.
        For Each dc As DataGridViewColumn In GV.Columns
            If dc.Visible Then
                dc.Width = CLng(GetSetting(Me.Name, "GV", dc.Name, CStr(100)))
            End If
        Next
        ' Auto-click opens the articles view only when scaled pricing is off. With scaled pricing
        ' on, the first cboEscalado entry is selected instead, if there is one.
        If vvvAutoClick And Not vvvAutoClickEscalados Then
            btnVPArticulos.PerformClick()
        End If
        If vvvAutoClickEscalados Then
            If cboEscalado.Items.Count > 0 Then
                cboEscalado.SelectedIndex = 0
            End If
        End If
        ' The offers button and its timer are enabled only when the customer has offers.
        btnOfertas.Visible = CBool(BC.BCPedidos.CheckIfExistsOferForCustomer(Nemonico))
        If btnOfertas.Visible Then
            Timer1.Start()
        End If

        ' The payment check and the debt control run only when vvvURIWSEF is set.
        If NoNulos(vvvURIWSEF) <> "" Then
            btnCheckPagos.Visible = True
            ControlDeuda()
        Else
            btnCheckPagos.Visible = False
        End If

        Me.Tag = ""
    End Sub

    Private Sub grid_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles grid.KeyDown
        Dim X4 As Long

        Try
            X4 = e.KeyCode
            Select Case X4

                Case Keys.Enter

            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The current row's TIPOLINEA decides the scope. A module line ("M") deletes every line of
    ''' that module in one call. Any other type deletes each selected row by its ID. Both
    ''' confirmations default to No. The grid is reloaded at the end even when there were no rows.
    ''' </summary>
    Private Sub btnBorrarCant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarCant.Click
        If IsNothing(grid) Then
            Exit Sub
        End If

        Dim _ID As Long
        Dim cMódulo As String
        Dim cLote As String
        Dim Rta As String
        Dim _t As String
        Dim _l As Long, _c As Long

        If grid.Rows.Count > 0 Then
            _t = NoNulos(grid.CurrentRow.Cells("TIPOLINEA").Value)
            cMódulo = NoNulos(grid.CurrentRow.Cells("MÓDULO").Value)
            cLote = NoNulos(grid.CurrentRow.Cells("LOTE").Value)
            If _t = "M" Then
                If MsgBox(String.Format("Va a borrar TODAS las líneas del módulo {0} {1}¿ Seguro que quiere hacerlo ?", cMódulo, vbCrLf),
                             MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENCIÓN") = vbNo Then
                    Exit Sub
                End If


                Rta = DAOPedidos.ReservasTMP_DeletebyModulo(IDLista, ContactoID, ContactoTipo, cMódulo)
                ' This check upper-cases the prefix, so "ok" in any case counts as success here.
                If Mid(Rta, 1, 2).ToUpper <> "OK" Then
                    MsgBox(Rta, MsgBoxStyle.Exclamation, "ERROR BORRANDO")
                End If
            Else
                If MsgBox("Va a borrar las líneas seleccionadas" & vbCrLf & "¿ Seguro que quiere hacerlo ?",
                             MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ATENCIÓN") = vbNo Then
                    Exit Sub
                End If
                ' Rows stay in the grid until the reload after the loop, so indexes remain valid
                ' while deleting. Per-row delete results are not checked.
                For _l = 0 To grid.Rows.Count - 1
                    Progreso.Ver("Borrando ...", 0, grid.Rows.Count, 0)
                    If grid.Rows(_l).Selected Then
                        _ID = NoNulosN(grid.Rows(_l).Cells("ID").Value)
                        DAO.DAOPedidos.ReservasTMP_DeletebyID(_ID)
                    End If
                    Progreso.AvanceL(_l, String.Format("Borrando ...{0}", _l.ToString))
                Next

            End If
        End If
        Digo("")
        Progreso.Ocultar()
        Me.CargarRejillaCompra()
    End Sub
    ''' <summary>
    ''' Reads the single aggregate row for the cart key. The line count is shown only when it is
    ''' above zero. The total is Base or Importe, depending on vvvShowBaseIVAinActions, plus portes
    ''' with tax from PortesConIVA. For example, a base of 100 with portes returning 12.10 displays
    ''' 112.10. With no aggregate row, only lblImporteP and lblDesPie are cleared.
    ''' </summary>
    Private Sub calcularTotales()
        Try
            Dim TT As System.Data.DataTable
            Dim nLineas As Long
            Dim cBase As Double = 0
            Dim cPortes As Double = 0
            lblImporteP.Text = ""
            lblDesPie.Text = ""
            TT = NorviNor.CRM.DAO.DAOPedidos.ReservasTMP_GetTotalesbyKey(IDLista, ContactoID, ContactoTipo)
            If TT.Rows.Count > 0 Then
                nLineas = NoNulosN(TT.Rows(0).Item("NLineas"))
                If nLineas > 0 Then
                    lblDesPie.Text = "(" & nLineas.ToString & ")"
                End If

                lblCantP.Text = NorviNor.CRM.BC.Utils.CantidadFMTTexto(TT.Rows(0).Item("Cantidad"))
                lblBonfT.Text = NorviNor.CRM.BC.Utils.CantidadFMTTexto(TT.Rows(0).Item("CBonif"))
                lblCTotalP.Text = NorviNor.CRM.BC.Utils.CantidadFMTTexto(TT.Rows(0).Item("CTotal"))

                If modFunciones.vvvShowBaseIVAinActions Then
                    cBase = NoNulosN(TT.Rows(0).Item("Base"))
                Else
                    cBase = NoNulosN(TT.Rows(0).Item("Importe"))
                End If
                cPortes = NorviNor.CRM.BC.Venta.PortesConIVA(NorviNor.CRM.BC.Utils.ValidarNumeroenString(txtPortes.Text), TipoRE)
                cBase = cBase + cPortes
                lblHeadB.Text = FormatCurrency(NoNulosN(TT.Rows(0).Item("Bruto")), modFunciones.vvvDecimales)
                lblHeadD.Text = FormatCurrency(NoNulosN(TT.Rows(0).Item("IDTO")), modFunciones.vvvDecimales)
                lblImporteP.Text = FormatCurrency(cBase, modFunciones.vvvDecimales)

            End If
            TT.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnBorrarCarrito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarCarrito.Click
        Dim Rta As String
        If MsgBox("Va a borrar TODO el carro de compra" & vbCrLf &
                     "Asegúerese de que quiere hacer eso. " & vbCrLf &
                     "Puede no ser conveniente hacerlo" & vbCrLf &
                     "¿ Seguro que quiere hacerlo ?",
                     MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2,
                     "ATENCIÓN") = vbNo Then
            Exit Sub
        End If
        ' The footer labels are cleared before the delete call, and the grid is reloaded only when
        ' the result starts with "OK".
        lblDesPie.Text = ""
        lblCantP.Text = ""
        lblBonfT.Text = ""
        lblCTotalP.Text = ""
        lblImporteP.Text = ""

        Rta = DAOPedidos.ReservasTMP_DeletebyKEY(IDLista, ContactoID, ContactoTipo)
        If Mid(Rta, 1, 2) = "OK" Then
            Me.CargarRejillaCompra()
        Else
            MsgBox(Rta, MsgBoxStyle.OkOnly, "ERROR BORRANDO CARRO DE COMPRA")
        End If

    End Sub

End Class
