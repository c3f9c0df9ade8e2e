' Loads campaign data from the Campanas table and from a stored procedure, either into shared
' application values, into a Campanas object or into a DataTable. Campanas_GetAutoClicks reads
' four columns for the campaign code held in vvvUsuCampana and stores them in shared values.
' GetByCodigo queries one campaign by code and hands the table to Maping, which copies the first
' row into a new Campanas. Campanas_GetEstado_Todas runs a stored procedure and returns its table.
' The two methods with a Catch show the error through Avisos.Exclamacion instead of throwing;
' GetByCodigo and Maping let exceptions reach the caller.
Imports System.Data
Imports System.Data.SqlClient
Imports NorviNor.CRM.BC

Namespace DAO
Public Class DAOCampanas

    ''' <summary>
    ''' Reads four settings for the current campaign into shared values. When no row matches the
    ''' code, those values keep whatever they held before this call.
    ''' </summary>
    Public Shared Sub Campanas_GetAutoClicks()
        Dim strSQL As String
        Dim dtC As New DataTable
        Try
            ' Doubling each single quote keeps the code inside its SQL literal: a code A'B is sent
            ' as 'A''B'.
            strSQL = String.Format("select VerArtCampanaC2,AutoClickEscalados,Sector,Intentos from Campanas where Codigo='{0}'", Replace(vvvUsuCampana, "'", "''"))
            dtC = ObtenerDatos(strSQL)
            If dtC.Rows.Count > 0 Then
                vvvAutoClick = NoNulosBool(dtC.Rows(0)("VerArtCampanaC2"))
                vvvAutoClickEscalados = NoNulosBool(dtC.Rows(0)("AutoClickEscalados"))
                vvvCampanaSector = NoNulos(dtC.Rows(0)("Sector"))
                vvvIntentos = NoNulos(dtC.Rows(0)("Intentos"))
            End If

        Catch ex As Exception
            ' Failures from the query or the conversions are shown to the user and swallowed;
            ' nothing is rethrown to the caller.
            Avisos.Exclamacion(ex.Message, "Campanas_GetAutoClicks:")
        Finally
            If Not IsNothing(dtC) Then dtC.Dispose()
        End Try
    End Sub

    Public Shared Function Campanas_GetEstado_Todas(ByVal _cerradas As Boolean) As DataTable
        Dim sqlComm As String = "Campanas_GetEstado_Todas"
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Try
            ' The progress indicator shown here is hidden in the Finally block, so it goes away on
            ' both success and failure.
            Progreso.Ver("Obteniendo Estado de TODAS las Campañas ...", 0, 0, 0)
            Using sqlConn As New SqlConnection(strConexion)
                ' Open is skipped only while the connection reports Connecting; a newly created
                ' connection is Closed, so it is opened here.
                If sqlConn.State <> ConnectionState.Connecting Then sqlConn.Open()
                Dim Comm As New SqlCommand(sqlComm, sqlConn)
                Comm.Parameters.Clear()
                ' The command timeout comes from the shared vvvBDTimeOut value instead of the
                ' provider default.
                Comm.CommandTimeout = vvvBDTimeOut
                Comm.CommandType = CommandType.StoredProcedure
                Comm.Parameters.AddWithValue("@Cerradas", _cerradas)
                da.SelectCommand = Comm
                da.Fill(dt)
                Comm.Dispose()
                ' The function name serves as the result variable; it is assigned inside the Using
                ' block and returned after the block ends.
                Campanas_GetEstado_Todas = dt
                da.Dispose()
                dt.Dispose()
                sqlConn.Close()
                sqlConn.Dispose()
            End Using

            Return Campanas_GetEstado_Todas
        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "Campanas_GetEstado_Todas:")
            Return Nothing
        Finally
            Progreso.Ocultar()
        End Try
    End Function

    ''' <summary>
    ''' Looks up one campaign by its code and maps the first matching row, returning Nothing when no
    ''' row matches. Nothing here catches exceptions, so any raised by the query or the mapping
    ''' reach the caller.
    ''' </summary>
    Public Shared Function GetByCodigo(ByVal codigo As String, _cerrada As Boolean) As Campanas
        Dim strSQL As String = String.Format("SELECT * FROM CAMPANAS WHERE CODIGO='{0}'", Replace(codigo, "'", "''"))

        Return Maping(ObtenerDatos(strSQL))
    End Function


    ''' <summary>
    ''' Builds a Campanas from the first row only; any further rows are ignored. A Nothing table or
    ''' one with no rows yields Nothing. Every listed column must exist, because the DataRow indexer
    ''' throws ArgumentException for an unknown name, so a query feeding this method must return all
    ''' of these columns.
    ''' </summary>
    Public Shared Function Maping(rc As DataTable) As Campanas
        If IsNothing(rc) Then Return Nothing
        If rc.Rows.Count <= 0 Then Return Nothing
        Dim _Campana As New Campanas

        ' Numeric columns go through NoNulosN, text through NoNulos and flags through NoNulosBool.
        ' Changing a column's type in the database means switching the helper used for it here.
        _Campana.Id = NoNulosN(rc.Rows(0)("Id"))
        _Campana.Codigo = NoNulos(rc.Rows(0)("Codigo"))
        _Campana.IDClte = NoNulosN(rc.Rows(0)("IDClte"))
        _Campana.Empresa = NoNulos(rc.Rows(0)("Empresa"))
        _Campana.Sucursal = NoNulos(rc.Rows(0)("Sucursal"))
        _Campana.Cerrada = NoNulosBool(rc.Rows(0)("Cerrada"))
        _Campana.Descripcion = NoNulos(rc.Rows(0)("Descripcion"))
        _Campana.Orden = NoNulos(rc.Rows(0)("Orden"))
        _Campana.DiasS = NoNulosN(rc.Rows(0)("DiasS"))
        _Campana.Dias = NoNulosN(rc.Rows(0)("Dias"))
        _Campana.Posiciones = NoNulosN(rc.Rows(0)("Posiciones"))
        _Campana.Intentos = NoNulosN(rc.Rows(0)("Intentos"))
        _Campana.MLL = NoNulosN(rc.Rows(0)("MLL"))
        _Campana.HorasDia = NoNulosN(rc.Rows(0)("HorasDia"))
        _Campana.PrecioM = NoNulosN(rc.Rows(0)("PrecioM"))
        _Campana.PrecioH = NoNulosN(rc.Rows(0)("PrecioH"))
        _Campana.TipoPrecio = NoNulos(rc.Rows(0)("TipoPrecio"))
        ' This block reads five text columns for each of the letters L, M, X, J, V, S and D,
        ' always in the same suffix pattern I1, I2, F1, F2, H.
        _Campana.LI1 = NoNulos(rc.Rows(0)("LI1"))
        _Campana.LI2 = NoNulos(rc.Rows(0)("LI2"))
        _Campana.LF1 = NoNulos(rc.Rows(0)("LF1"))
        _Campana.LF2 = NoNulos(rc.Rows(0)("LF2"))
        _Campana.LH = NoNulos(rc.Rows(0)("LH"))
        _Campana.MI1 = NoNulos(rc.Rows(0)("MI1"))
        _Campana.MI2 = NoNulos(rc.Rows(0)("MI2"))
        _Campana.MF1 = NoNulos(rc.Rows(0)("MF1"))
        _Campana.MF2 = NoNulos(rc.Rows(0)("MF2"))
        _Campana.MH = NoNulos(rc.Rows(0)("MH"))
        _Campana.XI1 = NoNulos(rc.Rows(0)("XI1"))
        _Campana.XI2 = NoNulos(rc.Rows(0)("XI2"))
        _Campana.XF1 = NoNulos(rc.Rows(0)("XF1"))
        _Campana.XF2 = NoNulos(rc.Rows(0)("XF2"))
        _Campana.XH = NoNulos(rc.Rows(0)("XH"))
        _Campana.JI1 = NoNulos(rc.Rows(0)("JI1"))
        _Campana.JI2 = NoNulos(rc.Rows(0)("JI2"))
        _Campana.JF1 = NoNulos(rc.Rows(0)("JF1"))
        _Campana.JF2 = NoNulos(rc.Rows(0)("JF2"))
        _Campana.JH = NoNulos(rc.Rows(0)("JH"))
        _Campana.VI1 = NoNulos(rc.Rows(0)("VI1"))
        _Campana.VI2 = NoNulos(rc.Rows(0)("VI2"))
        _Campana.VF1 = NoNulos(rc.Rows(0)("VF1"))
        _Campana.VF2 = NoNulos(rc.Rows(0)("VF2"))
        _Campana.VH = NoNulos(rc.Rows(0)("VH"))
        _Campana.SI1 = NoNulos(rc.Rows(0)("SI1"))
        _Campana.SI2 = NoNulos(rc.Rows(0)("SI2"))
        _Campana.SF1 = NoNulos(rc.Rows(0)("SF1"))
        _Campana.SF2 = NoNulos(rc.Rows(0)("SF2"))
        _Campana.SH = NoNulos(rc.Rows(0)("SH"))
        _Campana.DI1 = NoNulos(rc.Rows(0)("DI1"))
        _Campana.DI2 = NoNulos(rc.Rows(0)("DI2"))
        _Campana.DF1 = NoNulos(rc.Rows(0)("DF1"))
        _Campana.DF2 = NoNulos(rc.Rows(0)("DF2"))
        _Campana.DH = NoNulos(rc.Rows(0)("DH"))
        ' From here on, numeric columns are read as a group through NoNulosN, followed by the text
        ' and flag columns for budget, invoice and bank details.
        _Campana.LLMin = NoNulosN(rc.Rows(0)("LLMin"))
        _Campana.MD = NoNulosN(rc.Rows(0)("MD"))
        _Campana.MS = NoNulosN(rc.Rows(0)("MS"))
        _Campana.MM = NoNulosN(rc.Rows(0)("MM"))
        _Campana.MC = NoNulosN(rc.Rows(0)("MC"))
        _Campana.LLH = NoNulosN(rc.Rows(0)("LLH"))
        _Campana.LLD = NoNulosN(rc.Rows(0)("LLD"))
        _Campana.LLS = NoNulosN(rc.Rows(0)("LLS"))
        _Campana.LLM = NoNulosN(rc.Rows(0)("LLM"))
        _Campana.LLC = NoNulosN(rc.Rows(0)("LLC"))
        _Campana.HD = NoNulosN(rc.Rows(0)("HD"))
        _Campana.HS = NoNulosN(rc.Rows(0)("HS"))
        _Campana.HM = NoNulosN(rc.Rows(0)("HM"))
        _Campana.HC = NoNulosN(rc.Rows(0)("HC"))
        _Campana.SCampana = NoNulosN(rc.Rows(0)("SCampana"))
        _Campana.MCampana = NoNulosN(rc.Rows(0)("MCampana"))
        _Campana.SrPresupuesto = NoNulos(rc.Rows(0)("SrPresupuesto"))
        _Campana.NrPresupuesto = NoNulosN(rc.Rows(0)("NrPresupuesto"))
        _Campana.ImPresupuesto = NoNulosN(rc.Rows(0)("ImPresupuesto"))
        _Campana.SrFactura = NoNulos(rc.Rows(0)("SrFactura"))
        _Campana.NrFactura = NoNulosN(rc.Rows(0)("NrFactura"))
        _Campana.ImFactura = NoNulosN(rc.Rows(0)("ImFactura"))
        _Campana.Aceptada = NoNulosBool(rc.Rows(0)("Aceptada"))
        _Campana.Facturada = NoNulosBool(rc.Rows(0)("Facturada"))
        _Campana.Pagada = NoNulosBool(rc.Rows(0)("Pagada"))
        _Campana.FP = NoNulos(rc.Rows(0)("FP"))
        _Campana.Iban = NoNulos(rc.Rows(0)("Iban"))
        _Campana.Entidad = NoNulos(rc.Rows(0)("Entidad"))
        _Campana.Oficina = NoNulos(rc.Rows(0)("Oficina"))
        _Campana.DC = NoNulos(rc.Rows(0)("DC"))
        _Campana.Cuenta = NoNulos(rc.Rows(0)("Cuenta"))
        _Campana.chkMotivoU = NoNulosBool(rc.Rows(0)("chkMotivoU"))
        _Campana.MotivoUnico = NoNulos(rc.Rows(0)("MotivoUnico"))
        _Campana.FechaEnvio = NoNulosBool(rc.Rows(0)("FechaEnvio"))
        _Campana.VerArtCampanaC2 = NoNulosBool(rc.Rows(0)("VerArtCampanaC2"))
        _Campana.TDA = NoNulosN(rc.Rows(0)("TDA"))

        Return _Campana
    End Function

End Class
End Namespace
