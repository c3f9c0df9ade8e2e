' Data access for the EmailsCtas table and the Acciones insert, plus a daily text log for the mail
' service. The reads and the delete build SQL strings and pass them to ObtenerDatos or EjecutaBD.
' The insert calls stored procedure sp_Acciones_INSERT over a fresh SqlConnection and reads back
' the new ID. The data methods catch every exception, show it in a message box and return Nothing
' or -1 instead of throwing, so callers must check the result. The log writer is the exception: it
' has no handler, so file errors reach its caller.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports NorviNor.CRM.DTO

Module modEmailsCtas
    Public Sub EmailsCtas_BorrarxID(_ID As Integer)
        Dim sql As String
        Try

            ' _ID is an Integer, so the concatenated value can only be digits and a sign. A failed
            ' delete is only reported on screen, and the caller gets no signal.
            sql = "delete from EmailsCtas where ID=" + _ID.ToString()
            EjecutaBD(sql, False)
        Catch ex As Exception
            MsgBox(ex.Message, ,
                 "ERROR Windows [EmailsCtas_BorrarxID] ")
        End Try

    End Sub
    Public Function EmailsCtas_LeerxID(_ID As Integer) As DataTable
        Dim _DT As DataTable
        Dim sql As String

        Try

            ' On any exception the function returns Nothing rather than an empty table, so callers
            ' must test for Nothing before reading rows.
            sql = "select * from EmailsCtas where ID=" + _ID.ToString()
            _DT = ObtenerDatos(sql)

            Return _DT
        Catch ex As Exception
            MsgBox(ex.Message, ,
                 "ERROR Windows [EmailsCtas_LeerxID] ")
            Return Nothing
        End Try
    End Function

    Public Function EmailsCtas_LeerTodos() As DataTable
        Dim _DT As DataTable
        Dim sql As String

        Try
            ' Left joins keep every account row even when its Campana, Lista, Accion or Resultado
            ' code has no match, in which case the matching description column is null. The
            ' aliases contain spaces and accents, so they must stay in brackets.
            sql = ""
            sql &= "Select ec.[ID]"
            sql &= ",ec.[Destinatario]"
            sql &= ",ec.[Email]"
            sql &= ",ec.[Carpeta]"
            sql &= ",ec.[Servidor]"
            sql &= ",ec.[Puerto]"
            sql &= ",ec.[CtaUsuario]"
            sql &= ",ec.[PWD]"
            sql &= ",ec.[SeguridadSSL]"
            sql &= ",ec.[SeguridadStartTLS]"
            sql &= ",ec.[TipoPWD]"
            sql &= ",ec.[Campana]"
            sql &= ",ec.[Lista]"
            sql &= ",ec.[Accion]"
            sql &= ",ec.[Resultado]"
            sql &= ",ca.Descripcion as [Campaña Acción]"
            sql &= ",lt.Descripcion as [Lista Acción]"
            sql &= ",ac.Descripcion as [Nombre Acción]"
            sql &= ",re.Descripcion as [Resultado Acción]"
            sql &= "FROM(([EmailsCtas] ec "
            sql &= "Left Join Campanas ca on ec.campana=ca.Codigo) "
            sql &= "Left Join ListasT lt on ec.Lista=lt.Codigo "
            sql &= "Left Join AccionesTipo ac On ec.Accion=ac.codigo) "
            sql &= "Left Join Resultados re on ec.Resultado=re.Codigo "

            _DT = ObtenerDatos(sql)

            Return _DT
        Catch ex As Exception
            MsgBox(ex.Message, ,
                 "ERROR Windows [EmailsCtas_LeerxID] ")
            Return Nothing
        End Try
    End Function


    'Tabla [Acciones]
    '-[IDAccion]
    '-[ContactoNr]
    '-[Fecha]
    '-[Telefono]
    '-[Campana]
    '-[Lista]
    '-[Operador]
    '-[Supervisor]
    '-[Extension]
    '-[Accion]
    '-[Duracion]
    '-[Tipo]
    '-[ContactoID]
    '-[ContactoTipo]
    '-[Resultado]
    '-[Situacion]
    '-[IDLista]
    '-[Articulo]
    '-[Cuestionario]
    '-[Venta]
    '-[LED]
    '-[Nota]
    '-[PedidoSr]
    '-[PedidoNr]
    '-[Localizador]
    '-[Adjuntos]
    '-[Origen]
    '-[IDMail]
    '-[Liqs]
    '-[LiqO]
    '-[LiqsSr]
    '-[LiqOSr]
    '-[LiqSNr]
    '-[LiqONr]
    '-[MailFrom]
    '-[MailTo]
    '-[MailCC]
    '-[MailBcc]
    '-[MailCuerpo]
    Public Function EmailsRecibidosGrabarAccion(_ac As DTOAccion) As Integer
        'Devuelve el ID de Acción si todo Ok
        'Devuelve -1 en caso d error

        'https://www.w3schools.com/sql/sql_ex_in_parametrs_out.asp


        Try
            ' Starts at 0 and is overwritten with the procedure's output value after the call; -1
            ' comes only from the Catch.
            Dim _ID As Integer
            _ID = 0

            Using conn As New SqlConnection(strConexion)
                Dim comm As SqlCommand = conn.CreateCommand
                ' Parameter names added below must match the procedure's declared parameters, or
                ' the call fails and the function returns -1.
                comm.CommandText = "sp_Acciones_INSERT"
                comm.CommandType = CommandType.StoredProcedure
                comm.CommandTimeout = vvvBDTimeOut     'BD TimeOut

                comm.CommandType = CommandType.StoredProcedure
                ' Convert.ToDateTime throws on an unparseable Fecha, which lands in the Catch and
                ' yields -1 before anything is written.
                comm.Parameters.AddWithValue("@Fecha", Convert.ToDateTime(_ac.Fecha))
                comm.Parameters.AddWithValue("@Campana", _ac.Campana)
                comm.Parameters.AddWithValue("@Lista", _ac.Lista)
                comm.Parameters.AddWithValue("@Operador", _ac.Operador)
                comm.Parameters.AddWithValue("@Supervisor", _ac.Supervisor)
                comm.Parameters.AddWithValue("@Extension", _ac.Extension)

                comm.Parameters.AddWithValue("@Accion", _ac.Accion)
                comm.Parameters.AddWithValue("@Duracion", _ac.Duracion)
                comm.Parameters.AddWithValue("@Tipo", _ac.Tipo)
                comm.Parameters.AddWithValue("@ContactoID", _ac.ContactoID)
                comm.Parameters.AddWithValue("@ContactoTipo", _ac.ContactoTipo)

                comm.Parameters.AddWithValue("@Resultado", _ac.Resultado)
                comm.Parameters.AddWithValue("@Situacion", _ac.Situacion)
                comm.Parameters.AddWithValue("@IdLista", _ac.IdLista)
                comm.Parameters.AddWithValue("@Articulo", _ac.Articulo)
                comm.Parameters.AddWithValue("@Cuestionario", _ac.Cuestionario)

                comm.Parameters.AddWithValue("@Venta", _ac.Venta)
                comm.Parameters.AddWithValue("@LED", _ac.LED)
                comm.Parameters.AddWithValue("@Nota", _ac.Nota)
                comm.Parameters.AddWithValue("@PedidoSr", _ac.PedidoSr)
                comm.Parameters.AddWithValue("@PedidoNr", _ac.PedidoNr)

                comm.Parameters.AddWithValue("@Localizador", _ac.Localizador)
                comm.Parameters.AddWithValue("@Adjuntos", _ac.Adjuntos)
                comm.Parameters.AddWithValue("@Origen", _ac.Origen)
                comm.Parameters.AddWithValue("@IDMail", _ac.IDMail)
                comm.Parameters.AddWithValue("@Liqs", _ac.Liqs)
                comm.Parameters.AddWithValue("@LiqO", _ac.LiqO)
                comm.Parameters.AddWithValue("@LiqsSr", _ac.LiqsSr)
                comm.Parameters.AddWithValue("@LiqOSr", _ac.LiqOSr)
                comm.Parameters.AddWithValue("@LiqSNr", _ac.LiqSNr)
                comm.Parameters.AddWithValue("@LiqONr", _ac.LiqONr)

                ' Output parameter that receives the new Acciones ID; its DbType is set because no
                ' value is supplied from which a type could be inferred.
                Dim para As New SqlParameter
                para.ParameterName = "@IDAccion"
                para.Direction = ParameterDirection.Output
                para.DbType = DbType.Int32
                comm.Parameters.Add(para)

                ' The connection was just created, so it is always closed here and is opened once.
                If conn.State = ConnectionState.Closed Then conn.Open()

                comm.ExecuteNonQuery()
                ' The output value is only filled after execution; it is converted implicitly to
                ' Integer, so a DBNull result would throw and return -1.
                _ID = para.Value

            End Using 'conexion

            ' Leaving the Using block closes the connection before the ID is returned.
            Return _ID


        Catch ex As Exception
            MsgBox(ex.Message, ,
                 "ERROR Windows [EmailsRecibidosGrabarAccion] ")
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' The ByRef parameters are only read, never assigned.
    ''' </summary>
    Public Sub GrabarLogServicioEmails(ByRef vCiclo As Long,
                                       ByRef vCuenta As String,
                                       ByRef vIncidencia As String)
        Dim vLogFile As String
        ' The chosen base path must already end in a backslash, because "logs\ServicioEmails\" is
        ' appended directly.
        If MiRutaAplicacion <> "" Then
            vLogFile = MiRutaAplicacion
        Else
            vLogFile = vvvRutaConfiguracion
        End If
        vLogFile = vLogFile + "logs\ServicioEmails\"
        ' Si no exite el Directorio lo creo
        If compruebaDirectorio(vLogFile) = False Then
            MkDir(vLogFile)
        End If

        ' AÑADO FECHA AL NOMBRE DEL ARCHIVO
        vLogFile = vLogFile + Format(Now, "yyyyMMdd") + "_SEmai.log"

        ' CREAMOS EL FICHERO DE LOG
        Dim sArchivo As New StreamWriter(vLogFile, True, System.Text.Encoding.Default) 'Declaramos una variable para el archivo
        ' Fields are separated by ';' and are not escaped, so a semicolon inside vCuenta or
        ' vIncidencia produces extra fields. Each call writes one CRLF-terminated line.
        Dim vLinea As String = FormatDateTime(Now, DateFormat.GeneralDate) + ";" +
                               vvvUsu + ";" +
                               vCiclo.ToString + ";" +
                               vCuenta + ";" +
                               vIncidencia + vbCrLf

        sArchivo.Write(vLinea)
        sArchivo.Close()
        sArchivo.Dispose()
    End Sub
End Module
