' Builds a test screen that calls customer, stock and history web-service wrappers and shows what
' they return. On load it copies stored credentials and endpoint templates into textboxes and
' private fields. Choosing an option button puts the matching template in the endpoint box and
' fills in its user, token and article or customer placeholders from the textboxes. The Consultar
' button picks a path from the key textbox and the checked option, calls a wrapper with the
' article or customer code, and shows the result as text in txtResultado or as a table in the GV
' grid. Any exception is shown in a message box.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports NorviNor.CRM.WS.DTO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json

Public Class frmPruebaServicios
    ''' <summary>
    ''' These hold the endpoint templates with their {…} placeholders. They are set once on load so
    ''' each option handler can restore the unsubstituted text before ParametrosEndPoint fills it
    ''' in.
    ''' </summary>
    Private _IStock As String
    Private _IClte As String
    Private _IHistorico As String
    Private _IPedido As String

    ''' <summary>
    ''' The option handlers read the fields set here, so they rely on this having run first.
    ''' </summary>
    Private Sub frmPruebaServicios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtClave.Text = vvvWSemp
        txtUsu.Text = vvvWSusu
        txtToken.Text = vvvWSpwd

        _IStock = vvvURIWSCS
        _IClte = vvvURIWSCC
        _IHistorico = vvvURIWSCH
        _IPedido = vvvURIWSPE
    End Sub

    Private Sub opcCS_CheckedChanged(sender As Object, e As EventArgs) Handles opcCS.CheckedChanged
        If opcCS.Checked Then
            ' The box is reset to the template before substitution, so values from an earlier
            ' selection never carry over. The values are read only at this moment, so editing
            ' txtArticulo later leaves the box unchanged until the option is chosen again.
            txtEndPoint.Text = _IStock
            ParametrosEndPoint()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites txtEndPoint in place using plain, case-sensitive Replace calls. For example,
    ''' ".../{usuario}/{token}/{codArticulo}" with user "u1", token "t9" and article "A100" becomes
    ''' ".../u1/t9/A100". A placeholder missing from the template is simply skipped.
    ''' </summary>
    Private Sub ParametrosEndPoint()
        txtEndPoint.Text = txtEndPoint.Text.Replace("{usuario}", txtUsu.Text)
        txtEndPoint.Text = txtEndPoint.Text.Replace("{token}", txtToken.Text)
        ' Only the stock option uses the article code. The customer and history options both take
        ' the Else branch and substitute the customer code.
        If opcCS.Checked Then
            txtEndPoint.Text = txtEndPoint.Text.Replace("{codArticulo}", txtArticulo.Text)
        Else
            txtEndPoint.Text = txtEndPoint.Text.Replace("{codCliente}", txtCliente.Text)
        End If

    End Sub
    Private Sub opcCC_CheckedChanged(sender As Object, e As EventArgs) Handles opcCC.CheckedChanged
        If opcCC.Checked Then
            txtEndPoint.Text = _IClte
            ParametrosEndPoint()
        End If
    End Sub

    Private Sub opcCH_CheckedChanged(sender As Object, e As EventArgs) Handles opcCH.CheckedChanged
        If opcCH.Checked Then
            txtEndPoint.Text = _IHistorico
            ParametrosEndPoint()
        End If
    End Sub

    ''' <summary>
    ''' The queries below never read txtEndPoint. They pass the article or customer textbox straight
    ''' to the wrapper methods.
    ''' </summary>
    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Try
            ' When the key textbox holds this value, the option buttons are ignored and the
            ' history wrappers are called with fixed codes.
            If txtClave.Text = "GALVOVEL" Then
                GV.DataSource = NorviNor.CRM.WS.WS_GALVOVEL_WS.GALVOVEL_GetHistorico("005176")
                GV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                GV.Visible = True

                ' This replaces the data source set just above, so the grid ends up showing this
                ' second call's result.
                GV.DataSource = NorviNor.CRM.WS.WS_GALVOVEL_WS.GALVOVEL_GetHistoricoAcum("001975")
                GV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                GV.Visible = True
            Else

                Dim s As String = ""
                ' Both outputs are hidden first so only the one filled by this query becomes
                ' visible. If no option is checked, both stay hidden.
                GV.Visible = False
                txtResultado.Visible = False
                If opcCS.Checked Then
                    Dim oStock As New StockResponseSOLMEDEX
                    oStock = NorviNor.CRM.WS.ClientesWS.BGRCStock(txtArticulo.Text)

                    ' ToString is called on each field, so a Nothing response or field throws
                    ' here, and the Catch reports it.
                    s &= "Resultado: " & oStock.codResultado.ToString & vbCrLf
                    s &= "uniStock: " & oStock.uniStock.ToString & vbCrLf
                    s &= "fechaPedido: " & oStock.fechaPedido.ToString & vbCrLf
                    txtResultado.Text = s
                    txtResultado.Visible = True
                Else
                    If opcCH.Checked Then
                        Dim dthm As New DataTable
                        dthm = NorviNor.CRM.WS.ClientesWS.BGRCHCliente(txtCliente.Text)
                        ' Only a Nothing result gives the message. An empty but non-Nothing table
                        ' is still bound and shows as an empty grid.
                        If Not IsNothing(dthm) Then
                            GV.DataSource = dthm
                            GV.Visible = True
                        Else
                            MsgBox("No hay datos en el histórico")
                        End If

                    Else
                        If opcCC.Checked Then
                            Dim oCliente As New ClienteResponseSOLMEDEX
                            oCliente = NorviNor.CRM.WS.ClientesWS.BGRCCliente(txtCliente.Text)
                            ' Each field becomes one "name:value" line, in this order. Because s
                            ' is copied to txtResultado only after the last field, a Nothing field
                            ' anywhere aborts the whole text and nothing partial is shown.
                            s &= "codResultado:" & oCliente.codResultado.ToString & vbCrLf
                            s &= "ID:" & oCliente.ID.ToString & vbCrLf
                            s &= "tipoID:" & oCliente.tipoID.ToString & vbCrLf
                            s &= "codigo:" & oCliente.codigo.ToString & vbCrLf
                            s &= "CIF:" & oCliente.CIF.ToString & vbCrLf
                            s &= "nombre:" & oCliente.nombre.ToString & vbCrLf
                            s &= "contactoAlias:" & oCliente.contactoAlias.ToString & vbCrLf
                            s &= "contactoCargo:" & oCliente.contactoCargo.ToString & vbCrLf
                            s &= "contacto:" & oCliente.contacto.ToString & vbCrLf
                            s &= "contactoExt:" & oCliente.contactoExt.ToString & vbCrLf
                            s &= "tratamiento:" & oCliente.tratamiento.ToString & vbCrLf
                            s &= "nombrePropio:" & oCliente.nombrePropio.ToString & vbCrLf
                            s &= "telefono1:" & oCliente.telefono1.ToString & vbCrLf
                            s &= "telefono2:" & oCliente.telefono2.ToString & vbCrLf
                            s &= "movil:" & oCliente.movil.ToString & vbCrLf
                            s &= "fax:" & oCliente.fax.ToString & vbCrLf
                            s &= "email:" & oCliente.email.ToString & vbCrLf
                            s &= "tipoVia:" & oCliente.tipoVia.ToString & vbCrLf
                            s &= "direccion:" & oCliente.direccion.ToString & vbCrLf
                            s &= "direccionL1:" & oCliente.direccionL1.ToString & vbCrLf
                            s &= "poblacion:" & oCliente.poblacion.ToString & vbCrLf
                            s &= "CP:" & oCliente.CP.ToString & vbCrLf
                            s &= "provincia:" & oCliente.provincia.ToString & vbCrLf
                            s &= "pais:" & oCliente.pais.ToString & vbCrLf
                            s &= "LOPD:" & oCliente.LOPD.ToString & vbCrLf
                            s &= "correspondencia:" & oCliente.correspondencia.ToString & vbCrLf
                            s &= "SMS:" & oCliente.SMS.ToString & vbCrLf
                            s &= "emails:" & oCliente.emails.ToString & vbCrLf
                            s &= "aceptaFax:" & oCliente.aceptaFax.ToString & vbCrLf
                            s &= "robinson:" & oCliente.robinson.ToString & vbCrLf
                            s &= "eNIF:" & oCliente.eNIF.ToString & vbCrLf
                            s &= "bloqueo:" & oCliente.bloqueo.ToString & vbCrLf
                            s &= "actividad:" & oCliente.actividad.ToString & vbCrLf
                            s &= "origen:" & oCliente.origen.ToString & vbCrLf
                            s &= "tipoClte:" & oCliente.tipoClte.ToString & vbCrLf
                            s &= "zona:" & oCliente.zona.ToString & vbCrLf
                            s &= "oficina:" & oCliente.oficina.ToString & vbCrLf
                            s &= "colaborador:" & oCliente.colaborador.ToString & vbCrLf
                            s &= "orden:" & oCliente.orden.ToString & vbCrLf
                            s &= "tipoRE:" & oCliente.tipoRE.ToString & vbCrLf
                            s &= "bloqueoM:" & oCliente.bloqueoM.ToString & vbCrLf
                            s &= "bloqueoU:" & oCliente.bloqueoU.ToString & vbCrLf
                            s &= "pDto1:" & oCliente.pDto1.ToString & vbCrLf
                            s &= "pDto2:" & oCliente.pDto2.ToString & vbCrLf
                            s &= "FP:" & oCliente.FP.ToString & vbCrLf
                            s &= "tarjeta:" & oCliente.tarjeta.ToString & vbCrLf
                            s &= "validez:" & oCliente.validez.ToString & vbCrLf
                            s &= "IBAN1:" & oCliente.IBAN1.ToString & vbCrLf
                            s &= "IBAN2:" & oCliente.IBAN2.ToString & vbCrLf
                            s &= "IBAN3:" & oCliente.IBAN3.ToString & vbCrLf
                            s &= "IBAN4:" & oCliente.IBAN4.ToString & vbCrLf
                            s &= "IBAN5:" & oCliente.IBAN5.ToString & vbCrLf
                            s &= "IBAN6:" & oCliente.IBAN6.ToString & vbCrLf
                            s &= "CCC:" & oCliente.CCC.ToString & vbCrLf
                            s &= "desde:" & oCliente.desde.ToString & vbCrLf
                            s &= "hasta:" & oCliente.hasta.ToString & vbCrLf
                            s &= "desde2:" & oCliente.desde2.ToString & vbCrLf
                            s &= "hasta2:" & oCliente.hasta2.ToString & vbCrLf
                            s &= "alta:" & oCliente.alta.ToString & vbCrLf
                            s &= "nota:" & oCliente.nota.ToString & vbCrLf

                            txtResultado.Text = s
                            txtResultado.Visible = True

                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' Only the message text is shown. The outputs hidden at the start of the query stay
            ' hidden.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
