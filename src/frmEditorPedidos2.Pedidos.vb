Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.Utils
Imports NorviNor.CRM.BC

Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills gridP with the orders found by DAOPedidos.FindByDateAndText. The date is passed only
    ''' when FechaB is checked; otherwise an empty string goes in its place. The search text is
    ''' always passed.
    ''' </summary>
    Private Sub BuscarPedidos()
        Progreso.Ver("Buscando pedidos...", 0, 0, 0)

        ' The grid is unbound before its rows and columns are cleared, because a DataGridView
        ' raises an exception on Rows.Clear while a DataSource is set. Clearing the columns keeps
        ' columns from the previous result from staying beside the new ones.
        Me.gridP.DataSource = Nothing : Me.gridP.Rows.Clear() : Me.gridP.Columns.Clear()

        Me.panelGrabar.Visible = False
        Me.gridP.Visible = False

        Me.gridP.DataSource = DAOPedidos.FindByDateAndText(IIf(FechaB.Checked, FechaB.Text, ""), txtBuscarPed.Text)
        ' The column lookups below need these exact column names in the DAO result. A name that is
        ' not there fails with an exception.
        If Me.gridP.RowCount > 0 Then
            Me.panelGrabar.Visible = True
            Me.btnSelTodo.Visible = True
            Me.btnAnulSel.Visible = True
            Me.gridP.Visible = True

            ' The set of hidden columns depends on vvvWSemp. One value hides only CAMPAÑA, and any
            ' other value hides six client and list columns.
            If vvvWSemp = "BGR" Then
                Me.gridP.Columns("CAMPAÑA").Visible = False
            Else
                Me.gridP.Columns("codigo").Visible = False
                Me.gridP.Columns("provincia").Visible = False
                Me.gridP.Columns("fp").Visible = False
                Me.gridP.Columns("lista").Visible = False
                Me.gridP.Columns("colaborador").Visible = False
                Me.gridP.Columns("Mayorista").Visible = False
            End If

            ' INFORME is hidden whatever the value of vvvWSemp.
            Me.gridP.Columns("INFORME").Visible = False

            Me.gridP.Columns("Fecha").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.gridP.Columns("Nº").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.gridP.Columns("Fecha").DefaultCellStyle.Format = "dd/MM/yyyy"
            ' "n0" shows the order number with no decimals and with group separators.
            Me.gridP.Columns("Nº").DefaultCellStyle.Format = "n0"
        Else
            ' With no results the series is emptied and the number set to "-1". A later LeerPedido
            ' then filters on number -1 with an empty series.
            Me.txtSr.Text = ""
            Me.txtNumero.Text = "-1"
            Me.btnSelTodo.Visible = True
            Me.btnAnulSel.Visible = True
        End If

        Progreso.Ocultar()
    End Sub
    Private Sub ModificarPedido()

        '_________INICIALIZAR VARIABLES EN CASO DE ERROR
        Dim EV_campana As String = vvvUsuCampana
        Dim EV_lista As String = vvvUsuLista
        Dim EV_operador As String = vvvUsu

        ' The loop below overwrites vvvUsuCampana, vvvUsuLista and vvvUsu with each line's values.
        ' The Finally block puts back the values saved above, on success and on error.
        Try
            '_________VALORES

            If Not IsDate(Me.Fecha.Text) Then
                ' These defaults (today's date, series "-", number "0") are written back into the
                ' controls. The query, the cart dialog, the Ventas update and LeerPedido then all
                ' use the same order key.
                Me.Fecha.Text = Format(Now, "dd/MM/yyyy")
            End If

            If Me.txtSr.Text = "" Then
                Me.txtSr.Text = "-"
            End If

            Dim nPedido As Long
            If Not Long.TryParse(Me.txtNumero.Text, nPedido) Then
                Me.txtNumero.Text = "0"
            End If

            ' Runs before any line is copied into the temporary reservations, with the same date,
            ' series and number key.
            BorrarTemporalPedido(Me.Fecha.Text, Me.txtSr.Text, Me.txtNumero.Text)

            ' The date is compared as text in style 103, day/month/year with two-digit day and
            ' month, the form that LeerPedido and the default above leave in Fecha.Text.
            ' txtNumero.Text was checked or reset to "0" above, so it is a valid integer literal;
            ' only the series needs its quotes doubled.
            Dim sql As String = String.Format("SELECT r.*,a.descripcion as [Descripcion] From Reservas r left join Articulos a on r.articulo=a.codigo WHERE CONVERT(NVARCHAR(10),FECHA,103)='{0}' AND PEDIDOSR='{1}' AND PEDIDONR={2}", Me.Fecha.Text, Me.txtSr.Text.Replace("'", "''"), Me.txtNumero.Text)
            Dim dtPedido As DataTable = ObtenerDatos(sql)

            Dim r As DTOReserva
            Dim carrito As frmCarroCompra

            If dtPedido.Rows.Count > 0 Then
                sql = ""
                ' One DTOReserva is reused for every line. Each field is reassigned on each pass,
                ' and after the loop r holds the last line's Campana, Lista and Colaborador, which
                ' are passed to the cart.
                r = New DTOReserva
                For Each pedido As DataRow In dtPedido.Rows
                    With pedido
                        vvvUsuCampana = NoNulos(pedido("Campana"))
                        vvvUsuLista = NoNulos(pedido("Lista"))
                        vvvUsu = NoNulos(pedido("Colaborador"))

                        r.F_Pedido = NoNulos(pedido("Fecha"))
                        r.F_Envio = NoNulos(pedido("FechaEnvio"))
                        r.IdLista = NoNulosN(pedido("IDLISTA"))
                        r.ContactoID = NoNulosN(pedido("ContactoID"))
                        r.ContactoTipo = NoNulos(pedido("ContactoTipo"))
                        r.TA = NoNulos(pedido("Accion"))
                        r.Articulo = NoNulos(pedido("Articulo"))
                        r.Descripcion = NoNulos(pedido("Descripcion"))
                        r.Recurso = NoNulos(pedido("Recurso"))
                        r.Colaborador = NoNulos(pedido("Colaborador"))
                        r.Venta = NoNulosN(pedido("Venta"))
                        r.Descuento = NoNulos(pedido("Descuento"))
                        r.tIva = NoNulos(pedido("tIVA"))
                        r.Promo = NoNulos(pedido("Promo"))
                        r.pDto = NoNulosN(pedido("pDto"))
                        r.PrecioNeto = NoNulosN(pedido("PrecioNeto"))
                        r.CantidadV = NoNulosN(pedido("CantidadV"))
                        r.CantidadB = NoNulosN(pedido("CantidadB"))
                        r.Bruto = NoNulosN(pedido("Bruto"))
                        r.IDto = NoNulosN(pedido("IDto"))
                        r.IPV = NoNulosN(pedido("IPV"))
                        r.IBA = NoNulosN(pedido("IBA"))
                        r.pIva = NoNulosN(pedido("pIVA"))
                        r.pReq = NoNulosN(pedido("pReq"))
                        r.TipoUni = NoNulos(pedido("TipoUni"))
                        r.UniCaja = NoNulosN(pedido("UniCaja"))

                        r.Base = NoNulosN(pedido("Base"))
                        r.IIva = NoNulosN(pedido("IIva"))
                        r.IReq = NoNulosN(pedido("IReq"))
                        ' The total is rebuilt as base plus VAT plus surcharge instead of being
                        ' read from the row.
                        r.Total = r.Base + r.IIva + r.IReq

                        r.Orden = NoNulos(pedido("Orden"))
                        r.Modulo = NoNulos(pedido("Modulo"))
                        r.Lote = NoNulos(pedido("Lote"))

                        '_____________MODIFICADO
                        r.PedidoSr = Me.txtSr.Text
                        ' The series and number come from the form, which may hold the defaults
                        ' set above, not from the row.
                        r.PedidoNr = Me.txtNumero.Text

                        r.Accion = NoNulos(pedido("Accion"))
                        ' These globals were just set from this same row, so the values match the
                        ' row. The Colaborador assigned earlier is overwritten with the same
                        ' value.
                        r.Campana = vvvUsuCampana
                        r.Lista = vvvUsuLista
                        r.Colaborador = vvvUsu
                        r.Precio = NoNulosN(pedido("Precio"))
                        r.Nota = NoNulos(pedido("Nota"))

                        ' An empty result or one starting with "OK" counts as success. Any other
                        ' text is shown, and the loop goes on with the next line.
                        sql = DAOPedidos.ReservasTMP_UPSETLinea(r) 'cargamos reservas temporal con valores LINEAS de pedidos actualmente en pantalla o en BD
                        If sql <> "" AndAlso Mid(sql, 1, 2) <> "OK" Then
                            Avisos.Exclamacion(sql, "ERROR CARGANDO LÍNEA DE PEDIDO")
                        End If
                    End With
                Next


                carrito = New frmCarroCompra
                ' The Tag becomes "CC" only when the cart returns OK with a numeric shipping
                ' charge. It marks that txtPortes was taken from the cart.
                Me.txtPortes.Tag = ""
                With carrito
                    .ContactoID = vIDCLiente
                    .Portes = Me.txtPortes.Text
                    .ContactoTipo = "C"

                    .NombreCliente = Me.lblNombre.Text
                    .Nemonico = Me.lblCodigo.Text
                    .IDLista = vIDLista
                    .TipoRE = vClteREQ
                    ._campana = r.Campana
                    ._lista = r.Lista
                    ._operador = r.Colaborador
                    .OrigenAcceso = "E"

                    .PedidoFecha = IIf(IsDate(Me.Fecha.Text), Me.Fecha.Text, Format(Now, "dd/MM/yyyy"))
                    .PedidoSr = Me.txtSr.Text
                    .PedidoNR = IIf(IsNumeric(Me.txtNumero.Text), Me.txtNumero.Text, 0)

                    ' On Cancel, or with a non-numeric charge, txtPortes keeps its previous text.
                    ' The Ventas update below runs whatever the dialog result.
                    If (.ShowDialog() = DialogResult.OK) Then
                        If IsNumeric(.txtPortes.Text) Then
                            Me.txtPortes.Text = .txtPortes.Text
                            Me.txtPortes.Tag = "CC"
                        End If
                    End If

                End With
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                carrito.Dispose()

                sql = String.Format("select * From Clientes where id={0}", vIDCLiente)
                ' Rows(0) below needs a client row for vIDCLiente. Without one an exception is
                ' raised and the Catch reports it, and the Ventas update and LeerPedido are
                ' skipped.
                Dim dtCliente As DataTable = ObtenerDatos(sql)

                ' Joins the client's stored data with the order header taken from the form
                ' controls into one record for DAOVentas.Ventas_UPDATE.
                Dim v As New DTOAccionFull

                v.IDCliente = vIDCLiente
                v.ContactoID = vIDCLiente
                v.ContactoTipo = "C"
                v.IDLista = vIDLista
                v.TipoID = NoNulos(dtCliente.Rows(0)("TipoID"))
                v.Codigo = NoNulos(dtCliente.Rows(0)("Codigo"))
                v.CIf = NoNulos(dtCliente.Rows(0)("CIf"))
                v.Nombre = NoNulos(dtCliente.Rows(0)("Nombre"))
                v.ContactoCargo = NoNulos(dtCliente.Rows(0)("ContactoCargo"))
                v.Contacto = NoNulos(dtCliente.Rows(0)("Contacto"))
                v.Tratamiento = NoNulos(dtCliente.Rows(0)("Tratamiento"))
                v.NombrePropio = NoNulos(dtCliente.Rows(0)("NombrePropio"))
                v.Telefono1 = NoNulos(dtCliente.Rows(0)("Telefono1"))
                v.Telefono2 = NoNulos(dtCliente.Rows(0)("Telefono2"))
                v.Movil = NoNulos(dtCliente.Rows(0)("Movil"))
                v.Fax = NoNulos(dtCliente.Rows(0)("Fax"))
                v.Email = NoNulos(dtCliente.Rows(0)("Email"))
                v.Direccion = NoNulos(dtCliente.Rows(0)("Direccion"))
                v.Poblacion = NoNulos(dtCliente.Rows(0)("Poblacion"))
                v.CP = NoNulos(dtCliente.Rows(0)("CP"))
                v.Provincia = NoNulos(dtCliente.Rows(0)("Provincia"))
                v.LOPD = NoNulosBool(dtCliente.Rows(0)("LOPD"))
                v.SMS = NoNulosBool(dtCliente.Rows(0)("SMS"))
                v.Correspondencia = NoNulosBool(dtCliente.Rows(0)("Correspondencia"))
                v.Emails = NoNulosBool(dtCliente.Rows(0)("Emails"))
                v.Fax = NoNulos(dtCliente.Rows(0)("Fax"))
                v.Robinson = NoNulosBool(dtCliente.Rows(0)("Robinson"))
                v.Desde = NoNulos(dtCliente.Rows(0)("Desde"))
                v.Hasta = NoNulos(dtCliente.Rows(0)("Hasta"))
                v.Desde2 = NoNulos(dtCliente.Rows(0)("Desde2"))
                v.Hasta2 = NoNulos(dtCliente.Rows(0)("Hasta2"))

                v.Nota = Me.txtNotaPedido.Text

                If IsDate(Me.Fecha.Text) Then v.Fecha = CDate(Me.Fecha.Text) Else v.Fecha = Now
                If IsDate(Me.FechaEnvio.Text) Then v.FechaEnvio = CDate(Me.FechaEnvio.Text) Else v.FechaEnvio = Nothing
                v.PedidoSr = Me.txtSr.Text
                v.PedidoNr = Me.txtNumero.Text
                v.Campana = vvvUsuCampana
                v.Lista = vvvUsuLista
                v.Accion = "EP"
                v.Resultado = "-"
                v.Colaborador = vvvUsu
                ' The route comes from the combo when one is selected, and otherwise from the
                ' client's stored route.
                If Not IsNothing(Me.cboRutas.SelectedValue) Then
                    v.Ruta = Me.cboRutas.SelectedValue
                Else
                    v.Ruta = NoNulos(dtCliente.Rows(0)("Ruta"))
                End If
                v.FP = Me.cboFP.SelectedValue
                ' Card number, expiry and CCV are stored through CriptoUtil.Encriptar, the
                ' counterpart of the Desencriptar calls in LeerPedido. The IBAN parts are stored
                ' as typed.
                v.Tarjeta = CriptoUtil.Encriptar(Me.txtTarjeta.Text)
                v.Validez = CriptoUtil.Encriptar(Me.txtValidez.Text)
                v.Autorizacion = Me.txtAutorizacion.Text
                v.CCV = CriptoUtil.Encriptar(Me.txtCCV.Text)
                v.IBAN1 = Me.txtIBAN1.Text
                v.IBAN2 = Me.txtIBAN2.Text
                v.IBAN3 = Me.txtIBAN3.Text
                v.IBAN4 = Me.txtIBAN4.Text
                v.IBAN5 = Me.txtIBAN5.Text
                v.IBAN6 = Me.txtIBAN6.Text
                v.Mayorista = Me.cboMayor.SelectedValue
                v.CodMayorista = Me.txtMayor.Text
                ' A non-numeric shipping charge is saved as 0.
                If IsNumeric(Me.txtPortes.Text) Then v.Portes = Me.txtPortes.Text Else v.Portes = 0
                v.RefPedido = Me.txtRefVenta.Text

                sql = DAOVentas.Ventas_UPDATE(v)
                ' A failed update is only shown. LeerPedido still runs afterwards.
                If Mid(sql, 1, 2) <> "OK" Then
                    MsgBox(sql, MsgBoxStyle.Exclamation, "ERROR ACTUALIZANDO VENTAS")
                End If

            End If
            ' Reloads lines, header and totals from the database, also when the order had no lines
            ' and nothing was changed.
            LeerPedido()

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "CATCH ERROR (ModifcarPedido)")

        Finally
            '_________RESTAURAR VALORES POR ERROR
            vvvUsuCampana = EV_campana
            vvvUsuLista = EV_lista
            vvvUsu = EV_operador

        End Try
    End Sub
    ''' <summary>
    ''' Sends each selected gridP row with the send function chosen by vvvWSemp, showing one message
    ''' per order and counting successes and failures.
    ''' </summary>
    Private Sub EnviarPedido()
        If Me.gridP.Rows.Count = 0 Then Exit Sub
        Dim VpFecha As String
        Dim VpSr As String
        Dim VpNr As Long
        Dim r As DataGridViewRow
        Dim ERR As Long = 0
        Dim OK As Long = 0
        Dim TODOS As Long

        For Each r In gridP.Rows
            If r.Selected Then
                VpFecha = NoNulos(r.Cells("Fecha").Value)
                VpSr = NoNulos(r.Cells("SR").Value)
                VpNr = NoNulosN(r.Cells("Nº").Value)
                ' When vvvWSemp matches neither value, NoEnviarPED is never assigned. It then does
                ' not start with "OK", so the order is counted as an error.
                Dim NoEnviarPED As String
                If vvvWSemp = "BGR" Then
                    NoEnviarPED = DAOPedidos.Enviar_Pedido_POST_BGR(VpFecha, VpSr, VpNr, 0)
                End If
                If vvvWSemp = "GALVOVEL" Then
                    NoEnviarPED = DAOPedidos.Enviar_Pedido_POST_GALVOVEL(VpFecha, VpSr, VpNr, 0)
                End If
                If Mid(NoEnviarPED, 1, 2) = "OK" Then
                    Avisos.Info("Fecha pedido: " & VpFecha.Substring(0, 10) & vbNewLine & "Serie: " & VpSr & " Nº: " & VpNr, "ENVÍO DE PEDIDO CORRECTO")
                    OK = OK + 1
                Else
                    Avisos.Exclamacion(NoEnviarPED, "ERROR ENVIANDO EL PEDIDO")
                    ERR = ERR + 1
                End If
            End If
        Next
        TODOS = ERR + OK
        ' The summary appears only when more than one order was processed. A single order relies
        ' on its own message.
        If TODOS > 1 Then Avisos.Info("Pedidos Enviados" & vbNewLine & "Correctos: " & OK.ToString & vbNewLine & "Con error: " & ERR.ToString & vbNewLine & "Total: " & TODOS.ToString, "RESULTADO DE ENVÍO")
    End Sub
    ''' <summary>
    ''' Writes the audit first, while the form still shows the order: the header, then one log entry
    ''' per grid line. It then deletes the reservations, the Ventas rows and the 'PV' actions for
    ''' the order key, and runs the search again.
    ''' </summary>
    Private Sub borrarPedido()

        Dim sql As String
        Dim aud_linea As String

        Digo("Borrando Pedido (Auditoria)")

        '-------------Mostramos el pedido en la auditoria 
        aud_linea = "Borrado de PedidoFE [" & Me.Fecha.Text & "] Sr [" & Me.txtSr.Text & "] Nº [" & Me.txtNumero.Text & "]"
        aud_linea += " Cliente [" & Me.lblCodigo.Text & "] " & Me.lblNombre.Text
        aud_linea += " Total [" & Me.numImporte.Text & "] "
        aud_linea &= " FP [" + Me.cboFP.SelectedValue + "]"
        aud_linea += " Ref. Pedido [" & Me.txtRefVenta.Text & "]"
        aud_linea += " Nota [" & Me.txtNotaPedido.Text & "]"
        GrabarLog("EDITOR PEDIDOS", "Borrar Pedido (CABECERA)", aud_linea)

        aud_linea = ""
        ' The cells are read by the column aliases of LeerPedido's query, so grid must still be
        ' bound to that result. DBNull values turn into empty text through ToString.
        For i As Integer = 0 To Me.grid.RowCount - 1
            aud_linea += " " & (i + 1).ToString
            aud_linea += " Artículo [" & Me.grid.Rows(i).Cells("Artículo").Value.ToString & "] " & Me.grid.Rows(i).Cells("Descripción").Value.ToString
            aud_linea += " Cantidad V [" & Me.grid.Rows(i).Cells("Cantidad").Value.ToString & "]"
            aud_linea += " Cantidad B [" & Me.grid.Rows(i).Cells("CBonif").Value.ToString & "]"
            aud_linea += " Coste [" & Me.grid.Rows(i).Cells("Coste").Value.ToString & "]"
            aud_linea += " %DTO [" & Me.grid.Rows(i).Cells("%DTO").Value.ToString & "]"
            GrabarLog("EDITOR PEDIDOS", "Borrar Pedido (líneas)", aud_linea)
            aud_linea = ""
        Next
        '--------------------------------------------------------------

        Digo("Borrando Pedido")
        ' A non-numeric number becomes NULL. Under standard SQL null comparison "PedidoNr=NULL" is
        ' never true, so the three deletes then match no rows.
        Dim nrPedido As String = If(IsNumeric(Me.txtNumero.Text), Me.txtNumero.Text, "NULL")
        '------ BORRANDO RESERVAS
        sql = "delete reservas "
        sql += " where "
        ' The style-103 text of the stored date is compared with what FecSql returns for
        ' Fecha.Text.
        sql += " convert(nvarchar(10),fecha,103)=" & FecSql(Me.Fecha.Text)
        sql += " and PedidoSr=" & preTexto(Me.txtSr.Text)
        sql += " and PedidoNr=" & nrPedido
        ' Reservations, Ventas and Acciones are deleted by three separate EjecutaBD calls.
        EjecutaBD(sql, False)

        '------ BORRANDO VENTA
        sql = "delete Ventas "
        sql += " where "
        sql += " convert(nvarchar(10),PedidoFe,103)=" & FecSql(Me.Fecha.Text)
        sql += " and PedidoSr=" & preTexto(Me.txtSr.Text)
        sql += " and PedidoNr=" & nrPedido
        EjecutaBD(sql, False)

        '------ BORRANDO ACCION
        sql = "delete Acciones "
        sql += " where "
        ' Only actions with Articulo 'PV' for this date, series and number are removed.
        sql += " Articulo='PV' "
        sql += " and convert(nvarchar(10),fecha,103)=" & FecSql(Me.Fecha.Text)
        sql += " and PedidoSr=" & preTexto(Me.txtSr.Text)
        sql += " and PedidoNr=" & nrPedido
        EjecutaBD(sql, False)


        Digo("Pedido Borrado")

        ' Clicking the search button runs its handler, which refreshes gridP without the deleted
        ' order.
        Me.btnBuscarPed.PerformClick()
    End Sub
    ''' <summary>
    ''' Clears the six IBAN boxes and then fills them from the client's accounts. Each row
    ''' overwrites the boxes, and the loop stops at the first active account. If none is active, the
    ''' last row returned stays; with no rows the boxes stay empty.
    ''' </summary>
    Private Sub LeerCuenta()
        Me.txtIBAN1.Text = "" : Me.txtIBAN2.Text = "" : Me.txtIBAN3.Text = ""
        Me.txtIBAN4.Text = "" : Me.txtIBAN5.Text = "" : Me.txtIBAN6.Text = ""

        ' There is no ORDER BY, so "first active" and "last row" follow the order the database
        ' returns.
        Dim sql As String = String.Format("SELECT ACTIVA,IBAN1,IBAN2,IBAN3,IBAN4,IBAN5,IBAN6 FROM ClientesCtas where Cliente={0}", Me.vIDCLiente.ToString)
        Dim dtCuentas As DataTable = ObtenerDatos(sql)

        If dtCuentas.Rows.Count > 0 Then
            For Each fila As DataRow In dtCuentas.Rows
                Me.txtIBAN1.Text = NoNulos(fila("IBAN1"))
                Me.txtIBAN2.Text = NoNulos(fila("IBAN2"))
                Me.txtIBAN3.Text = NoNulos(fila("IBAN3"))
                Me.txtIBAN4.Text = NoNulos(fila("IBAN4"))
                Me.txtIBAN5.Text = NoNulos(fila("IBAN5"))
                Me.txtIBAN6.Text = NoNulos(fila("IBAN6"))

                If NoNulosBool(fila("Activa")) Then
                    Exit For
                End If
            Next
        End If
        dtCuentas.Dispose()
    End Sub
End Class
