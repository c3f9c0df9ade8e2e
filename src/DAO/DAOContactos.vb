Imports System.Data.SqlClient
Namespace DAO
''' <summary>
''' Shared data-access routines for three contact tables, picked by a type code: "C" for Clientes,
''' "P" for Potenciales and "T" for Contactos. The table comes either from
''' BC.BCContactos.ReturnTableByContactType or from a local Select Case or If chain. Most methods
''' build SQL text and run it through ObtenerDatos when rows come back, or EjecutaBD when they
''' don't; a few call stored procedures directly with SqlCommand. Failures are mostly caught and
''' turned into sentinel results (Nothing, -1, the input id, or a "KO|..." string), so callers must
''' check the return value instead of expecting an exception.
''' </summary>
Public Class DAOContactos
    ''' <summary>
    ''' Moves from record id to a neighbouring record in the table for contact type t. d selects the
    ''' step: "&lt;" previous, "&gt;" next, "&lt;&lt;" first and "&gt;&gt;" last. A usable id always
    ''' comes back: the neighbour found, or id itself when there is none or the query fails, so a
    ''' caller can keep showing the current record.
    ''' </summary>
    Public Shared Function GetNextId(ByVal t As String, ByVal d As String, ByVal id As Long) As Long
        ' The table name comes from the type mapping, never from caller text, so t must be one of
        ' the codes that mapping knows.
        Dim tn As String = BC.BCContactos.ReturnTableByContactType(t)
        Dim SQL As String
        Dim o, r As String
        Dim rc As New DataTable
        Try
            ' For single steps the comparison and the sort run the same way, so TOP 1 picks the
            ' nearest id. With ids 5, 8 and 12 and id=8, ">" gives "id > 8 ORDER BY ID ASC" and
            ' returns 12, while "<" gives "id < 8 ORDER BY ID DESC" and returns 5.
            If d = "<" Or d = ">" Then
                If d = ">" Then
                    o = ">"
                    r = "ORDER BY ID ASC"
                Else
                    o = "<"
                    r = "ORDER BY ID DESC"
                End If
                ' The id>0 filter keeps ids of zero or below out of step navigation. id is a Long,
                ' so it is formatted into the text as a plain number.
                SQL = String.Format("select top 1 id from {0} where id>0 and id {1} {2} {3}", tn, o, id, r)
            ElseIf d = ">>" Then
                ' Unlike the other three queries, the last-record query has no id>0 filter. An
                ' aggregate without GROUP BY always yields one row, so on an empty table that row
                ' holds NULL instead of being missing.
                SQL = String.Format("select max(id) as id from {0} ", tn)
            ElseIf d = "<<" Then
                ' The first-record query skips ids of zero or below, as the single-step queries
                ' do.
                SQL = String.Format("select min(id) as id from {0} where id>0", tn)
            End If
            ' When d matches none of the four cases, SQL is never assigned before this call.
            rc = ObtenerDatos(SQL)
            ' An empty result comes only from "<" or ">" when nothing lies in that direction, e.g.
            ' ">" from the highest id; the caller then gets its own id back.
            If Not IsNothing(rc) AndAlso rc.Rows.Count > 0 Then
                GetNextId = CLng(NoNulos(rc.Rows(0).Item("id")))
            Else
                GetNextId = id
            End If
        Catch ex As Exception
            ' Errors are logged and swallowed. Returning id means a failed move leaves the caller
            ' on the record it already had.
            GrabarLog("DAOContactos", "Catch: GetNextId", ex.Message)
            GetNextId = id
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Stores in the shared vvvAnchoCampoLibre the declared maximum length of the CampoLibre column
    ''' of Clientes, read from information_schema.columns, so the width follows the database
    ''' definition. If the column isn't found or the query fails, the value stays 20. Example: a
    ''' CampoLibre declared with 50 characters sets the width to 50.
    ''' </summary>
    Public Shared Sub GetAnchoCampoLibre()
        Dim rc As DataTable
        ' Set before the query so that every failure path leaves the default width in place.
        vvvAnchoCampoLibre = 20
        Try
            ' The query lists every column of the Clientes table with its character length. The
            ' loop below picks the CampoLibre row in code instead of filtering for it in SQL.
            Dim sql As String = "Select  column_name as campo,character_maximum_length as L from information_schema.columns WHERE TABLE_NAME="
            sql &= preTexto("Clientes")
            rc = ObtenerDatos(sql)
            If rc.Rows.Count > 0 Then
                Dim f As Integer
                For f = 0 To rc.Rows.Count - 1
                    ' All rows are scanned with no early exit; only the row named CampoLibre
                    ' changes the width.
                    If rc.Rows(f).Item("campo") = "CampoLibre" Then
                        vvvAnchoCampoLibre = NoNulosN(rc.Rows(f).Item("L"))
                    End If
                Next
            End If
        Catch ex As Exception
            GrabarLog("DAOContactos", "Catch: GetAnchoCampoLibre", ex.Message)
        Finally
            ' rc stays Nothing if ObtenerDatos throws, hence the check before Dispose.
            If Not IsNothing(rc) Then rc.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Reads only the Nombre of one contact from the table for contactotipo. When no row matches,
    ''' the DTO still comes back, new and with none of its fields filled, so callers can't use
    ''' Nothing to detect a missing contact. Nothing is returned only after an exception.
    ''' </summary>
    Public Shared Function GetByTypeAndID(ByVal contactoid As Long, ByVal contactotipo As String) As DTO.DTOContactoTelefono
        Dim t As String
        Dim sql As String
        Dim r As DTO.DTOContactoTelefono
        Dim rc As DataTable
        Try
            r = New DTO.DTOContactoTelefono
            t = BC.BCContactos.ReturnTableByContactType(contactotipo)
            ' contactoid is a Long and is placed in the text as a plain number.
            sql = String.Format("select Nombre from {0} where ID={1} ", t, contactoid)  '/*sacar de la consulta dominio,email, desuscrito no se usan*/
            rc = ObtenerDatos(sql)
            If rc.Rows.Count > 0 Then
                ' ID and type are copied from the arguments, not from the row, and only when a row
                ' was found.
                r.ContactoID = contactoid
                r.ContactoTipo = contactotipo
                r.ContactoNombre = NoNulos(rc.Rows(0).Item("Nombre"))
            End If
            rc.Dispose()
            GetByTypeAndID = r
        Catch ex As Exception
            GrabarLog("DAOContactos", "Catch: GetByTypeAndID", ex.Message)
            GetByTypeAndID = Nothing
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same lookup pattern as GetByTypeAndID, but it fills eight columns (name, alias, phone,
    ''' mobile, email, CIF, Tratamiento, NombrePropio) into a DTOContactoTelefonosEmail. A missing
    ''' row still yields an unfilled DTO; Nothing means an exception occurred.
    ''' </summary>
    Public Shared Function GetPartialDataByTypeAndID(ByVal contactoid As Long, ByVal contactotipo As String) As DTO.DTOContactoTelefonosEmail
        Dim t As String
        Dim sql As String
        Dim r As DTO.DTOContactoTelefonosEmail
        Dim rc As DataTable
        Try
            r = New DTO.DTOContactoTelefonosEmail
            t = BC.BCContactos.ReturnTableByContactType(contactotipo)
            sql = String.Format("select Nombre, Alias, Telefono1, Movil, Email, Cif,Tratamiento,NombrePropio from {0} where ID={1} ", t, contactoid)
            rc = ObtenerDatos(sql)
            ' Every column passes through NoNulos before assignment, so database NULLs never reach
            ' the DTO properties directly.
            If rc.Rows.Count > 0 Then
                r.ID = contactoid
                r.Tipo = contactotipo
                r.Nombre = NoNulos(rc.Rows(0).Item("Nombre"))
                r.ContactoAlias = NoNulos(rc.Rows(0).Item("Alias"))
                r.Telefono1 = NoNulos(rc.Rows(0).Item("Telefono1"))
                r.Movil = NoNulos(rc.Rows(0).Item("Movil"))
                r.EMail = NoNulos(rc.Rows(0).Item("Email"))
                r.Cif = NoNulos(rc.Rows(0).Item("Cif"))
                r.Tratamiento = NoNulos(rc.Rows(0).Item("Tratamiento"))
                r.NombrePropio = NoNulos(rc.Rows(0).Item("NombrePropio"))
            End If
            rc.Dispose()
            GetPartialDataByTypeAndID = r
        Catch ex As Exception
            ' Failures here are logged under the label "Catch: GetByTypeAndID", so log searches
            ' for this method must use that text.
            GrabarLog("DAOContactos", "Catch: GetByTypeAndID", ex.Message)
            GetPartialDataByTypeAndID = Nothing
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Writes back five of the fields that GetPartialDataByTypeAndID reads: Nombre, Telefono1,
    ''' Movil, Email and Cif. Alias, Tratamiento and NombrePropio are left as they are. The table
    ''' comes from _r.Tipo and the row from _r.ID. On success the same DTO instance is returned
    ''' whatever EjecutaBD reports; Nothing signals that an exception was logged.
    ''' </summary>
    Public Shared Function UpdatePartialDataByTypeAndID(ByVal _r As DTO.DTOContactoTelefonosEmail) As DTO.DTOContactoTelefonosEmail
        Try
            Dim SQL As String
            Dim t As String = BC.BCContactos.ReturnTableByContactType(_r.Tipo)
            ' Each text value goes through preTexto and is placed in the SET list with no quotes
            ' around it, so preTexto's output must already be a complete SQL literal. The ID is
            ' formatted as a number.
            SQL = String.Format("UPDATE {0} SET
                        Nombre={1}, 
                        Telefono1={2}, 
                        Movil={3}, 
                        Email={4}, 
                        Cif={5} where ID={6} ", t, preTexto(_r.Nombre), preTexto(_r.Telefono1), preTexto(_r.Movil), preTexto(_r.EMail), preTexto(_r.Cif), _r.ID)
            EjecutaBD(SQL, False)
            UpdatePartialDataByTypeAndID = _r
        Catch ex As Exception
            GrabarLog("DAOContactos", "Catch: UpdatePartialDataByTypeAndID", ex.Message)
            UpdatePartialDataByTypeAndID = Nothing
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Saves a client-form DTO into the table for c.Tipo and answers with a status string. It
    ''' returns "OK|" plus what EjecutaBD returns, "KO|-1" when the type or ID is missing, and
    ''' "KO|0|" plus the message on an exception. The current row is copied to the history table
    ''' before the UPDATE, so every save through here leaves a snapshot of the previous values.
    ''' </summary>
    Public Shared Function UpdatePartialDataByTypeAndID(ByVal c As DTO.DTOCliente) As String
        Try
            If IsNothing(c.Tipo) Or IsNothing(c.ID) Then
                Return "KO|-1"
            End If
            ' Backup must run before the UPDATE below; otherwise the snapshot would record the new
            ' values instead of the old ones.
            Backup(c.Tipo, c.ID)
            Dim SQL As String
            Dim x As String = ""
            Dim t As String = BC.BCContactos.ReturnTableByContactType(c.Tipo)
            ' Nacimiento is written only when it is set; otherwise x stays empty and the column
            ' keeps its value. Example: a set date makes x ",Nacimiento='...'", with fmtFecha's
            ' text between the quotes.
            If Not IsNothing(c.Nacimiento) Then x = String.Format(",Nacimiento='{0}'", fmtFecha(c.Nacimiento))
            ' Placeholder {1} is the ID in the WHERE clause and {19} is the optional Nacimiento
            ' clause. It sits after IBAN6 so the SET list stays valid whether x is empty or not;
            ' indexes 20 to 25 are the six IBANs. Adding a column means renumbering the text and
            ' the argument list together.
            SQL = String.Format("UPDATE {0} SET
                        Nombre={2}, 
                        Alias={3}, 
                        CIF={4}, 
                        Contacto={5}, 
                        Contactocargo={6},
                        Direccion={7},
                        Poblacion={8},
                        CP={9},
                        Provincia={10},
                        Telefono1={11},
                        Telefono2={12},
                        Movil={13},
                        Email={14},
                        Saldo={15},
                        CampoLibre={16},
                        CNAE={17},
                        Empleados={18},IBAN1={20},IBAN2={21},IBAN3={22},IBAN4={23},IBAN5={24},IBAN6={25}{19}
                        where ID={1} ", t, c.ID, preTexto(c.Nombre), preTexto(c.AliasC), preTexto(c.CIF), preTexto(c.Contacto), preTexto(c.ContactoCargo), preTexto(c.Direccion), preTexto(c.Poblacion), preTexto(c.CP), preTexto(c.Provincia), preTexto(c.Telefono1), preTexto(c.Telefono2), preTexto(c.Movil), preTexto(c.Email), preTexto(c.Saldo), preTexto(c.CampoLibre), preTexto(c.CNAE), preTexto(c.Empleados), x, preTexto(c.IBAN1), preTexto(c.IBAN2), preTexto(c.IBAN3), preTexto(c.IBAN4), preTexto(c.IBAN5), preTexto(c.IBAN6))
            ' EjecutaBD's result is turned into text after "OK|", so callers split on "|" to read
            ' it.
            UpdatePartialDataByTypeAndID = "OK|" & EjecutaBD(SQL, False).ToString
        Catch ex As Exception
            GrabarLog("DAOContactos", "Catch: UpdatePartialDataByTypeAndID", ex.Message)
            UpdatePartialDataByTypeAndID = "KO|" & 0 & "|" & ex.Message
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Builds the next customer code. Prefix and width come from the Parametrica row with Clave
    ''' 'CustomerCodeRule': Valor is the prefix and ValorNum the digit count, 6 when zero or
    ''' missing. The highest numeric Codigo in clientes, with the prefix removed, is incremented and
    ''' zero-padded. Example with no prefix and 6 digits: a highest code of "000123" gives 124 and
    ''' the result "000124". On error the result is "&lt;error&gt;", which callers must check for
    ''' before using the code.
    ''' </summary>
    Public Shared Function GetNewCodigoCliente() As String
        Dim rc As DataTable
        Dim SQL As String
        Try
            Dim _clave As String = ""
            Dim _valorn As Long = 0
            Dim _n As Long = 1
            Dim _digitos As String
            Dim _codigoTope As String
            ' Only the first row returned is read. With no row, the prefix stays "" and the width
            ' falls back to 6.
            SQL = "select * from Parametrica where Clave='CustomerCodeRule' "
            rc = ObtenerDatos(SQL)
            If rc.Rows.Count > 0 Then
                _clave = NoNulos(rc.Rows(0).Item("Valor"))
                _valorn = NoNulosN(rc.Rows(0).Item("ValorNum"))
            End If
            If _valorn = 0 Then
                _valorn = 6
            End If
            ' _digitos is a mask of zeros, e.g. "000000" for 6, so Format pads with leading zeros.
            ' A number longer than the mask is shown in full: 1234567 stays "1234567".
            _digitos = New String("0"c, CInt(_valorn))
            ' isnumeric(codigo)=1 limits max() to codes that SQL Server considers numeric.
            SQL = "select max(codigo) as n from clientes where isnumeric(codigo)=1 "
            rc = ObtenerDatos(SQL)
            If rc.Rows.Count > 0 Then
                _codigoTope = NoNulos(rc.Rows(0).Item("N"))
                ' Replace removes every occurrence of the prefix from the highest code, not only a
                ' leading one.
                If _clave <> "" Then _codigoTope = _codigoTope.Replace(_clave, "")
                ' If the remaining text doesn't parse, TryParse sets _n to 0, so the next code
                ' becomes 1 padded, e.g. "000001".
                Long.TryParse(_codigoTope, _n)
                _n += 1
                _codigoTope = _clave & Format(_n, _digitos)
            Else
                ' With no row at all, _n keeps its initial 1 and the result is the first code of
                ' the series.
                _codigoTope = _clave & Format(_n, _digitos)
            End If
            Return _codigoTope
        Catch ex As Exception
            GrabarLog("DAOContactos", "Catch: GetNewCodigoCliente", ex.Message)
            Return "<error>"
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Finds every contact whose phone, second phone, mobile or fax equals the given number, across
    ''' Clientes, Potenciales, Contactos and Personas. Each result row carries a one-letter
    ''' ContactoTipo, a readable Tipo label, the ContactoID and the Nombre. For Personas, both type
    ''' and ID come from the person row itself. Any error gives Nothing, with nothing logged.
    ''' </summary>
    Public Shared Function GetByTelefono(ByVal Telefono As String) As DataTable
        Dim sql As String = ""
        Dim rc As DataTable
        Try
            ' NoNulos is applied before the Replace calls, so a missing number becomes text that
            ' the calls below can process.
            Telefono = NoNulos(Telefono)
            ' Separators are stripped so a typed number matches a compact stored form: "(91)
            ' 555.12.34" becomes "915551234". Hyphens and plus signs are kept, and the match is
            ' exact, never partial.
            Telefono = Telefono.Replace("(", "")
            Telefono = Telefono.Replace(")", "")
            Telefono = Telefono.Replace(" ", "")
            Telefono = Telefono.Replace("/", "")
            Telefono = Telefono.Replace(".", "")
            ' UNION, unlike UNION ALL, drops duplicate rows, so a record that matches on several
            ' phone columns appears once. The quotes in the number are doubled because it sits
            ' inside quoted literals.
            sql = String.Format("select 'C' as ContactoTipo, 'Cliente' as Tipo,ID as ContactoID, Nombre FROM Clientes where telefono1='{0}' or telefono2='{0}' or Movil='{0}' or Fax='{0}'
                    UNION select 'P' as ContactoTipo, 'Potencial' as Tipo, ID as ContactoID, Nombre  FROM Potenciales where telefono1='{0}' or telefono2='{0}' or Movil='{0}' or Fax='{0}'
                    UNION select 'T' as ContactoTipo, 'Contacto' as Tipo, ID  as ContactoID, Nombre  FROM Contactos where telefono1='{0}' or telefono2='{0}' or Movil='{0}' or Fax='{0}'
                    UNION select ContactoTipo, 'Persona' as Tipo, ContactoID as ContactoID, Nombre  FROM Personas where telefono1='{0}' or telefono2='{0}' or Movil='{0}' or Fax='{0}'", Replace(Telefono, "'", "''"))
            GetByTelefono = ObtenerDatos(sql)
        Catch ex As Exception
            GetByTelefono = Nothing
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Finds one contact of type "C", "P" or "T" whose CIF and Codigo both match exactly; any other
    ''' type returns Nothing without a query. When several rows match, only the first is mapped by
    ''' RCtoDTO. No row and any exception both give Nothing.
    ''' </summary>
    Public Shared Function GetByCIFandCodigo(ByVal _CIF As String, ByVal _codigo As String, ByVal _tipo As String) As DTO.DTOCliente
        Dim x As String
        Dim rc As New DataTable
        Try
            Select Case _tipo
                Case "C"
                    x = "Clientes"
                Case "P"
                    x = "Potenciales"
                Case "T"
                    x = "Contactos"
                Case Else
                    Return Nothing
            End Select
            Dim r As New DTO.DTOCliente
            ' Single quotes in both inputs are doubled before they go inside the quoted literals.
            rc = ObtenerDatos(String.Format("SELECT * FROM {0}  WHERE CIF='{1}' and Codigo='{2}' ", x, Replace(_CIF, "'", "''"), Replace(_codigo, "'", "''")))
            If rc.Rows.Count > 0 Then
                Return RCtoDTO(rc, r)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            ' rc starts as a new DataTable, so Dispose in Finally works even when ObtenerDatos was
            ' never reached.
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Exact-match lookup by Nombre in the table for _tipo. It uses the same type mapping and
    ''' Nothing results as GetByCIFandCodigo and maps only the first matching row.
    ''' </summary>
    Public Shared Function GetByNombre(ByVal _Nombre As String, ByVal _tipo As String) As DTO.DTOCliente
        Dim x As String
        Dim rc As New DataTable
        Try
            Select Case _tipo
                Case "C"
                    x = "Clientes"
                Case "P"
                    x = "Potenciales"
                Case "T"
                    x = "Contactos"
                Case Else
                    GetByNombre = Nothing
                    Exit Function
            End Select
            Dim r As New DTO.DTOCliente
            ' The name is passed through preTexto and compared with plain equality, so spacing and
            ' every character must match the stored value.
            rc = ObtenerDatos(String.Format("SELECT * FROM {0}  WHERE NOMBRE={1} ", x, preTexto(_Nombre)))
            If rc.Rows.Count > 0 Then
                GetByNombre = RCtoDTO(rc, r)
            Else
                GetByNombre = Nothing
            End If
        Catch ex As Exception
            GetByNombre = Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Exact-match lookup by CIF in the table for _tipo. It returns the first matching row as a
    ''' DTOCliente, or Nothing for an unknown type, no match or an error.
    ''' </summary>
    Public Shared Function GetByCIF(ByVal _CIF As String, ByVal _tipo As String) As DTO.DTOCliente
        Dim x As String
        Dim rc As New DataTable
        Try
            Select Case _tipo
                Case "C"
                    x = "Clientes"
                Case "P"
                    x = "Potenciales"
                Case "T"
                    x = "Contactos"
                Case Else
                    Return Nothing
            End Select
            Dim r As New DTO.DTOCliente
            rc = ObtenerDatos(String.Format("SELECT * FROM {0}  WHERE CIF={1} ", x, preTexto(_CIF)))
            If rc.Rows.Count > 0 Then
                Return RCtoDTO(rc, r)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Searches for the email in Contactos, then Potenciales, then Clientes, and stops at the first
    ''' table with a match. A contact present in several tables is therefore reported from the
    ''' earliest in that order. contactoTipo receives "Contacto", "Potencial" or "Cliente" (words,
    ''' not the one-letter codes used elsewhere). It receives "" with a Nothing result when nothing
    ''' matches or an error occurs.
    ''' </summary>
    Public Shared Function FindByEmail(ByVal email As String, ByRef contactoTipo As String) As DTO.DTOCliente
        Dim rc As New DataTable
        Try
            Dim r As New DTO.DTOCliente
            ' The same DTO instance r goes to whichever RCtoDTO call runs. Only one runs, because
            ' each match returns at once.
            rc = ObtenerDatos(String.Format("SELECT * FROM Contactos WHERE Email={0} ", preTexto(email)))
            If rc.Rows.Count > 0 Then
                contactoTipo = "Contacto"
                Return RCtoDTO(rc, r)
            End If
            rc = ObtenerDatos(String.Format("SELECT * FROM Potenciales WHERE Email={0} ", preTexto(email)))
            If rc.Rows.Count > 0 Then
                contactoTipo = "Potencial"
                Return RCtoDTO(rc, r)
            End If
            rc = ObtenerDatos(String.Format("SELECT * FROM Clientes WHERE Email={0} ", preTexto(email)))
            If rc.Rows.Count > 0 Then
                contactoTipo = "Cliente"
                Return RCtoDTO(rc, r)
            End If
            contactoTipo = ""
            Return Nothing
        Catch ex As Exception
            contactoTipo = ""
            Return Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Copies the first row of rc into r field by field and returns r. Callers must make sure there
    ''' is at least one row, since Rows(0) throws otherwise. Every named column must also exist, or
    ''' Item throws; the lookups above catch that and return Nothing. Texts go through NoNulos,
    ''' numbers through NoNulosN and flags through NoNulosBool. Some dates use fmtFecha, while
    ''' Nacimiento, Desde, Hasta, FechaC and FechaM use fmtFechaddmmyyyy.
    ''' </summary>
    Public Shared Function RCtoDTO(ByRef rc As DataTable, ByRef r As DTO.DTOCliente) As DTO.DTOCliente
        r.ID = NoNulosN(rc.Rows(0).Item("ID"))
        r.Tipo = NoNulos(rc.Rows(0).Item("Tipo"))
        r.TipoID = NoNulos(rc.Rows(0).Item("TipoID"))
        r.CIF = NoNulos(rc.Rows(0).Item("CIF"))
        r.Nombre = NoNulos(rc.Rows(0).Item("Nombre"))
        r.Contacto = NoNulos(rc.Rows(0).Item("Contacto"))
        r.Telefono1 = NoNulos(rc.Rows(0).Item("Telefono1"))
        r.Telefono2 = NoNulos(rc.Rows(0).Item("Telefono2"))
        r.Movil = NoNulos(rc.Rows(0).Item("Movil"))
        r.Fax = NoNulos(rc.Rows(0).Item("Fax"))
        r.TipoVia = NoNulos(rc.Rows(0).Item("TipoVia"))
        r.Direccion = NoNulos(rc.Rows(0).Item("Direccion"))
        r.DireccionL1 = NoNulos(rc.Rows(0).Item("DireccionL1"))
        r.Poblacion = NoNulos(rc.Rows(0).Item("Poblacion"))
        r.CP = NoNulos(rc.Rows(0).Item("CP"))
        r.Provincia = NoNulos(rc.Rows(0).Item("Provincia"))
        r.Actividad = NoNulos(rc.Rows(0).Item("Actividad"))
        r.Origen = NoNulos(rc.Rows(0).Item("Origen"))
        r.TipoClte = NoNulos(rc.Rows(0).Item("TipoClte"))
        r.Zona = NoNulos(rc.Rows(0).Item("Zona"))
        r.Email = NoNulos(rc.Rows(0).Item("Email"))
        r.Web = NoNulos(rc.Rows(0).Item("Web"))
        r.Facebook = NoNulos(rc.Rows(0).Item("Facebook"))
        r.Twitter = NoNulos(rc.Rows(0).Item("Twitter"))
        r.Skype = NoNulos(rc.Rows(0).Item("Skype"))
        r.Talk = NoNulos(rc.Rows(0).Item("Talk"))
        r.LOPD = NoNulosBool(rc.Rows(0).Item("LOPD"))
        r.Correspondencia = NoNulosBool(rc.Rows(0).Item("Correspondencia"))
        r.SMS = NoNulosBool(rc.Rows(0).Item("SMS"))
        r.Emails = NoNulosBool(rc.Rows(0).Item("Emails"))
        r.FP = NoNulos(rc.Rows(0).Item("FP"))
        r.Nota = NoNulos(rc.Rows(0).Item("Nota"))
        r.Alta = fmtFecha(rc.Rows(0).Item("Alta"))
        r.Oficina = NoNulos(rc.Rows(0).Item("Oficina"))
        r.Tarjeta = NoNulos(rc.Rows(0).Item("Tarjeta"))
        r.Validez = NoNulos(rc.Rows(0).Item("Validez"))
        r.ENIF = NoNulosBool(rc.Rows(0).Item("ENIF"))
        r.Colaborador = NoNulos(rc.Rows(0).Item("Colaborador"))
        r.Nacimiento = fmtFechaddmmyyyy(rc.Rows(0).Item("Nacimiento"))
        r.Edad = NoNulosN(rc.Rows(0).Item("Edad"))
        r.Robinson = NoNulosBool(rc.Rows(0).Item("Robinson"))
        r.Desde = fmtFechaddmmyyyy(rc.Rows(0).Item("Desde"))
        r.Hasta = fmtFechaddmmyyyy(rc.Rows(0).Item("Hasta"))
        r.ContactoCargo = NoNulos(rc.Rows(0).Item("ContactoCargo"))
        r.ContactoTel1 = NoNulos(rc.Rows(0).Item("ContactoTel1"))
        r.ContactoTel2 = NoNulos(rc.Rows(0).Item("ContactoTel2"))
        r.ContactoMovil = NoNulos(rc.Rows(0).Item("ContactoMovil"))
        r.ContactoExt = NoNulos(rc.Rows(0).Item("ContactoExt"))
        r.ContactoEmail = NoNulos(rc.Rows(0).Item("ContactoEmail"))
        r.CarneC = NoNulos(rc.Rows(0).Item("CarneC"))
        r.CarneM = NoNulos(rc.Rows(0).Item("CarneM"))
        r.FechaC = fmtFechaddmmyyyy(rc.Rows(0).Item("FechaC"))
        r.FechaM = fmtFechaddmmyyyy(rc.Rows(0).Item("FechaM"))
        r.Sexo = NoNulos(rc.Rows(0).Item("Sexo"))
        r.ECivil = NoNulos(rc.Rows(0).Item("ECivil"))
        ' The database column Alias lands in the AliasC property, and UpdateFromEntity writes it
        ' back the same way.
        r.AliasC = NoNulos(rc.Rows(0).Item("Alias"))
        r.Pais = NoNulos(rc.Rows(0).Item("Pais"))
        r.EdadA = NoNulosN(rc.Rows(0).Item("EdadA"))
        r.Codigo = NoNulos(rc.Rows(0).Item("Codigo"))
        r.Descripcion = NoNulos(rc.Rows(0).Item("Descripcion"))
        r.Orden = NoNulos(rc.Rows(0).Item("Orden"))
        r.Saldo = NoNulosN(rc.Rows(0).Item("Saldo"))
        r.DatosAno = NoNulosN(rc.Rows(0).Item("DatosAno"))
        r.Facturacion = NoNulosN(rc.Rows(0).Item("Facturacion"))
        r.Empleados = NoNulosN(rc.Rows(0).Item("Empleados"))
        r.Capital = NoNulosN(rc.Rows(0).Item("Capital"))
        r.Ebitda = NoNulosN(rc.Rows(0).Item("Ebitda"))
        r.Resultado = NoNulosN(rc.Rows(0).Item("Resultado"))
        r.PatrimonioNeto = NoNulosN(rc.Rows(0).Item("PatrimonioNeto"))
        r.VA = NoNulosN(rc.Rows(0).Item("VA"))
        r.SPS = NoNulos(rc.Rows(0).Item("SPS"))
        r.CNAE = NoNulos(rc.Rows(0).Item("CNAE"))
        r.IBAN1 = NoNulos(rc.Rows(0).Item("IBAN1"))
        r.IBAN2 = NoNulos(rc.Rows(0).Item("IBAN2"))
        r.IBAN3 = NoNulos(rc.Rows(0).Item("IBAN3"))
        r.IBAN4 = NoNulos(rc.Rows(0).Item("IBAN4"))
        r.IBAN5 = NoNulos(rc.Rows(0).Item("IBAN5"))
        r.IBAN6 = NoNulos(rc.Rows(0).Item("IBAN6"))
        r.AceptaFax = NoNulosBool(rc.Rows(0).Item("AceptaFax"))
        r.Tratamiento = NoNulos(rc.Rows(0).Item("Tratamiento"))
        r.NombrePropio = NoNulos(rc.Rows(0).Item("NombrePropio"))
        r.FecUFra = fmtFecha(rc.Rows(0).Item("FecUFra"))
        r.Adeudo = NoNulos(rc.Rows(0).Item("Adeudo"))
        r.FecMandato = fmtFecha(rc.Rows(0).Item("FecMandato"))
        r.Deudor = NoNulos(rc.Rows(0).Item("Deudor"))
        r.FMandato = fmtFecha(rc.Rows(0).Item("FMandato"))
        r.DiaP = NoNulosN(rc.Rows(0).Item("DiaP"))
        r.UltimaA = NoNulos(rc.Rows(0).Item("UltimaA"))
        r.UltimoR = NoNulos(rc.Rows(0).Item("UltimoR"))
        r.UltimaC = NoNulos(rc.Rows(0).Item("UltimaC"))
        r.UltimaL = NoNulos(rc.Rows(0).Item("UltimaL"))
        r.UltimaF = fmtFecha(rc.Rows(0).Item("UltimaF"))
        r.UltimaN = NoNulos(rc.Rows(0).Item("UltimaN"))
        r.Bloqueo = NoNulosBool(rc.Rows(0).Item("Bloqueo"))
        r.BloqueoM = NoNulos(rc.Rows(0).Item("BloqueoM"))
        r.BloqueoF = fmtFecha(rc.Rows(0).Item("BloqueoF"))
        r.Latitud = NoNulos(rc.Rows(0).Item("Latitud"))
        r.Longitud = NoNulos(rc.Rows(0).Item("Longitud"))
        r.UltimaFR = fmtFecha(rc.Rows(0).Item("UltimaFR"))
        r.Desde2 = NoNulos(rc.Rows(0).Item("Desde2"))
        r.Hasta2 = NoNulos(rc.Rows(0).Item("Hasta2"))
        r.BloqueoU = NoNulos(rc.Rows(0).Item("BloqueoU"))
        r.IDRelacion = NoNulosN(rc.Rows(0).Item("IDRelacion"))
        r.TipoRelacion = NoNulos(rc.Rows(0).Item("TipoRelacion"))
        r.TipoRE = NoNulos(rc.Rows(0).Item("TipoRE"))
        r.pDto1 = NoNulosN(rc.Rows(0).Item("pDto1"))
        r.pDto2 = NoNulosN(rc.Rows(0).Item("pDto2"))
        r.Portes = NoNulosN(rc.Rows(0).Item("Portes"))
        r.CCC = NoNulos(rc.Rows(0).Item("CCC"))
        r.Categoria = NoNulos(rc.Rows(0).Item("Categoria"))
        r.Prioridad = NoNulos(rc.Rows(0).Item("Prioridad"))
        r.CampoLibre = NoNulos(rc.Rows(0).Item("CampoLibre"))
        r.Periodicidad = NoNulos(rc.Rows(0).Item("Periodicidad"))
        r.ContactoDia = NoNulos(rc.Rows(0).Item("ContactoDia"))
        r.ContactoOrden = NoNulos(rc.Rows(0).Item("ContactoOrden"))
        r.EnvioDia = NoNulos(rc.Rows(0).Item("EnvioDia"))
        r.UltimoO = NoNulos(rc.Rows(0).Item("UltimoO"))
        r.ruta = NoNulos(rc.Rows(0).Item("ruta"))
        Return r
    End Function
    ''' <summary>
    ''' Loads a full contact by numeric id, with the table taken from
    ''' BC.BCContactos.ReturnTableByContactType. It returns the mapped DTO, or Nothing when no row
    ''' matches or anything fails. UpdateFromEntity uses it to capture the state before an update.
    ''' </summary>
    Public Shared Function GetByIDandType(ByVal _id As Long, ByVal _tipo As String) As DTO.DTOCliente
        Dim x As String
        Dim rc As DataTable
        Try
            Dim t As String = BC.BCContactos.ReturnTableByContactType(_tipo)
            Dim r As New DTO.DTOCliente
            rc = ObtenerDatos(String.Format("SELECT * FROM {0}  WHERE ID ={1} ", t, _id))
            If rc.Rows.Count > 0 Then
                Return RCtoDTO(rc, r)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rc) Then rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reports whether the contact behind a work-list entry has the Robinson flag. The entry is
    ''' reloaded by its Id, and because l is ByRef the caller's variable is replaced with the
    ''' reloaded object, so after the call l may be Nothing. When the reload gives Nothing, no
    ''' Return runs and the function falls through with False. That is the same value used for no
    ''' row and for errors.
    ''' </summary>
    Public Shared Function IsContactoRobinson(ByRef l As ListaTrabajo) As Boolean
        Dim x As String
        Dim rc As New DataTable
        Try
            l = DAOListasTrabajo.GetByIDLista(l.Id)
            If Not IsNothing(l) Then
                x = BC.BCContactos.ReturnTableByContactType(NoNulos(l.ContactoTipo))
                ' The reloaded entry's ContactoTipo selects the table and its ContactoID the row;
                ' only the Robinson column is read.
                rc = ObtenerDatos(String.Format("SELECT Robinson FROM {0}  WHERE ID ={1} ", x, NoNulosN(l.ContactoID)))
                If rc.Rows.Count > 0 Then
                    Return NoNulosBool(rc.Rows(0).Item("Robinson"))
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(rc) Then
                rc.Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the base SELECT for one contact's action history. Lookup tables are left-joined, so
    ''' an action with missing references still appears. The text ends inside the WHERE clause, so
    ''' callers append further " and ..." conditions and then the ORDER BY.
    ''' </summary>
    Public Shared Function CreaSelectHistorico(ByVal contactoTipo As String, ByVal contactoId As Long) As String
        Dim q As String
        q = "SELECT t0.ID,t0.Fecha, "
        q = q & " te.Descripcion as [Etiqueta],"
        q = q & " te.Color as [ColorEt],"
        q = q & " pr.Descripcion as [Prioridad], pr.Color as [ColorPr],"
        q = q & " t1.Descripcion as [Acción],"
        q = q & " t2.DEscripcion as Resultado,"
        q = q & " t0.Nota as [Nota],"
        q = q & " t4.Descripcion as [Campaña],"
        q = q & " tl.Descripcion as [Lista],"
        q = q & " tt.Nombre as [Tienda-Oficina],"
        q = q & " t0.Operador + ' ' + t5.Nombre as [Usuario],"
        ' The assigner column is empty when Operador and Origen match, with NULLs compared as
        ' empty. Otherwise it shows the origin code in parentheses followed by that collaborator's
        ' name.
        q = q & " case when isnull(t0.Operador,'')=isnull(t0.Origen,'') then  '' else '(' + t0.Origen +') ' + t6.Nombre end as [Asignada por],"
        q = q & " t3.Descripcion as [Motivo],"
        ' duracion is turned into seconds (times 60, cast to int), added to midnight as a TIME and
        ' shown with style 108 as hh:mm:ss. Example: a duracion of 2.5 gives 150 seconds and
        ' "00:02:30". The cast to int drops any fraction of a second.
        q = q & " convert(varchar(10),DATEADD(second, cast(t0.duracion * 60 as int), CAST('00:00:00' AS TIME)),108) as [Duración],"
        q = q & " t0.Venta as [V],"
        q = q & " t0.Led as [L],"
        q = q & " t0.PedidoSR as [SR],"
        q = q & " t0.PedidoNR as [Pedido],"
        ' Base and Importe are summed from ventas rows with the action's order series and number.
        ' They come out NULL when no sale rows share that pair.
        q = q & " (select sum(base) from ventas where PedidoSr=t0.PedidoSr and PedidoNr=t0.PedidoNr) as [Base], "
        q = q & " (select sum(Importe) from ventas where PedidoSr=t0.PedidoSr and PedidoNr=t0.PedidoNr) as [Importe], "
        q = q & " t0.Adjuntos,t0.Cuestionario,t0.Localizador,t0.idmail"
        ' The nested parentheses close one join at a time. Each added join needs an opening
        ' parenthesis here and a closing one after its ON clause.
        q = q & " FROM  ((((((((((Acciones (nolock) as t0 "
        q = q & " left join Colaboradores (nolock) as t5 ON t0.Operador=t5.Codigo) "
        q = q & " left join Colaboradores (nolock) as t6 ON t0.origen=t6.Codigo) "
        q = q & " left join Oficinas (nolock) as tt ON t0.Oficina=tt.Codigo) "
        q = q & " left join Ventas (nolock) as tv ON t0.id=tv.IdAccion) "
        q = q & " left join AccionesTipo (nolock) as t1 ON t0.Accion=t1.Codigo) "
        q = q & " left join Resultados (nolock) as t2 ON t0.Resultado=t2.Codigo) "
        q = q & " left join Articulos (nolock) as t3 ON t0.Articulo=t3.Codigo) "
        q = q & " left join ListasT (nolock) as tl ON t0.Lista=tl.Codigo) "
        q = q & " left join Etiquetas (nolock) as te ON t0.Etiqueta=te.Codigo) "
        q = q & " left join Prioridades (nolock) Pr ON t0.Prioridad=Pr.Codigo) "
        q = q & " left join Campanas (nolock) as t4 ON t0.Campana=t4.Codigo "
        q = q & " WHERE "
        q = q & " t0.ContactoTipo=" & preTexto(contactoTipo)
        ' Both filters use the contact columns of Acciones; contactoTipo goes through preTexto and
        ' contactoId through fsqEntero.
        q = q & " and t0.ContactoID=" & fsqEntero(contactoId)
        Return q
    End Function
    ''' <summary>
    ''' Returns a contact's action history, newest first. Unless _pendientes is True, actions
    ''' without a result are left out. Users with the operator profile see only their own actions
    ''' unless vvvFindAllContacts is set. Errors are passed to BC.Avisos.Exclamacion, and Nothing is
    ''' returned.
    ''' </summary>
    Public Shared Function Historico(ByVal _contactoID As Long, ByVal _contactoTipo As String, Optional ByVal _pendientes As Boolean = False) As DataTable
        Dim rc As New DataTable
        Try
            Dim SQL As String
            SQL = CreaSelectHistorico(_contactoTipo, _contactoID)
            ' This filter follows the base WHERE, so it starts with "and". A resultado that is
            ' empty or NULL counts as pending.
            If Not _pendientes Then SQL &= " and isnull(resultado,'')<>'' "
            If vvvTipoUsuario = vvvPerfilOperador Then
                If Not vvvFindAllContacts Then
                    ' vvvUsu, the current user's code, is compared with t0.Operador, and a NULL
                    ' operator counts as empty.
                    SQL &= String.Format(" and isnull(t0.Operador,'')='{0}'", vvvUsu)
                End If
            End If
            ' ORDER BY must come last, after every filter has been appended.
            SQL &= " ORDER BY t0.Fecha desc"
            rc = ObtenerDatos(SQL)
            Return rc
        Catch ex As Exception
            BC.Avisos.Exclamacion(ex.Message, "DAOContactos.Historio")
            Return Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The same history query with optional filters for action code, result code and a date range.
    ''' Each filter applies only when its argument is non-empty. The pending filter and the operator
    ''' restriction then follow as in the shorter overload.
    ''' </summary>
    Public Shared Function Historico(ByVal _contactoID As Long, ByVal _contactoTipo As String, ByVal accion As String, ByVal resultado As String, ByVal desde As String, ByVal hasta As String, Optional ByVal _pendientes As Boolean = False) As DataTable
        Dim rc As New DataTable
        Try
            Dim SQL As String
            SQL = CreaSelectHistorico(_contactoTipo, _contactoID)
            ' Action and result codes have their quotes doubled and are compared with NULL treated
            ' as empty.
            If accion <> "" Then SQL &= String.Format(" AND ISNULL(t0.ACCION,'')='{0}' ", Replace(accion, "'", "''"))
            If resultado <> "" Then SQL &= String.Format(" AND ISNULL(RESULTADO,'')='{0}' ", Replace(resultado, "'", "''"))
            ' The date filters compare text. FECHA is converted with style 102 (yyyy.mm.dd) and
            ' compared as a string with desde and hasta, so those must use the same year-first
            ' layout and also pass IsDate. Both bounds are inclusive, because the time part is cut
            ' off.
            If desde <> "" And IsDate(desde) Then SQL &= String.Format(" AND CONVERT(CHAR(10),FECHA,102)>='{0}' ", desde)
            If hasta <> "" And IsDate(hasta) Then SQL &= String.Format(" AND CONVERT(CHAR(10),FECHA,102)<='{0}' ", hasta)
            If Not _pendientes Then SQL &= " and isnull(resultado,'')<>'' "
            If vvvTipoUsuario = vvvPerfilOperador Then
                If Not vvvFindAllContacts Then
                    SQL &= String.Format(" and isnull(t0.Operador,'')='{0}'", vvvUsu)
                End If
            End If
            SQL &= " ORDER BY t0.Fecha desc"
            rc = ObtenerDatos(SQL)
            Return rc
        Catch ex As Exception
            BC.Avisos.Exclamacion(ex.Message, "DAOContactos.Historio")
            Return Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Turns a prospect or contact row into a Clientes row and returns the new client ID. It
    ''' returns -1 when the type is unknown, the source row is missing or the insert fails. If a
    ''' client already has the same Codigo or CIF, that client's ID is returned after a notice and
    ''' nothing is copied. Otherwise the row is copied and its history moved. The source is then
    ''' marked and linked to the new client, and work-list entries are repointed.
    ''' </summary>
    Public Shared Function ConvertirCliente(ByVal _id As Long, ByVal _tipo As String, ByVal _codigo As String, ByVal _cif As String) As Long
        Dim _contactoTipo As String
        Select Case _tipo
            Case "C"
                _contactoTipo = "Clientes"
            Case "P"
                _contactoTipo = "Potenciales"
            Case "T"
                _contactoTipo = "Contactos"
            Case Else
                Return -1
        End Select
        Dim msg As String
        ' Only existing clients with ID > 0 and both Codigo and Cif filled count, and a match on
        ' either value is enough. Example: an existing client with the same CIF but a different
        ' code is reused.
        Dim c As DataTable = ObtenerDatos(String.Format("SELECT ID FROM Clientes WHERE ID >0 AND ISNULL(Codigo,'')<>'' AND ISNULL(Cif,'')<>'' and  (isnull(Codigo,'0')='{0}' or isnull(Cif,'')='{1}') ", Replace(_codigo, "'", "''"), Replace(_cif, "'", "''")))
        If c.Rows.Count > 0 Then
            msg = "Se va a "
            msg &= " Utilizar el Cliente existente " & vbCrLf
            msg &= String.Format("Código [{0}] ", _codigo) & vbCrLf
            msg &= String.Format("CIF [{0}]", _cif) & vbCrLf
            MsgBox(msg, vbExclamation, "CLIENTE YA EXISTE")
            ' When several clients match, the first row returned wins.
            ConvertirCliente = NoNulosN(c.Rows(0).Item("ID"))
            c.Dispose()
        Else
            ' The source row is loaded only to learn its column names; the data itself is copied
            ' by the INSERT...SELECT below.
            c = ObtenerDatos(String.Format("SELECT * FROM {0} WHERE ID={1}", _contactoTipo, _id))
            If c.Rows.Count <= 0 Then
                c.Dispose()
                Return -1
            End If
            ' The new ID, and the new code when none was passed, come from NuevoIDCliente and
            ' NuevoCodigoCliente before anything is written.
            Dim idNvoCliente As Long = NuevoIDCliente()
            If _codigo.Length = 0 Then _codigo = NuevoCodigoCliente()
            Dim codigoSql As String = Replace(_codigo, "'", "''")
            msg = "INSERT INTO Clientes (ID,Codigo,IDRelacion,TipoRelacion"
            ' The INSERT column list and the SELECT list are built by two loops with the same
            ' exclusion test, so their columns line up in the same order. Changing one filter
            ' without the other would shift values into the wrong columns. ID, Codigo, IDRelacion
            ' and TipoRelacion are supplied explicitly and Contacto_ID is left out. Every other
            ' source column must also exist in Clientes.
            For Each rcol As DataColumn In c.Columns
                If rcol.ColumnName.ToUpper <> "ID" And rcol.ColumnName.ToUpper <> "CODIGO" And rcol.ColumnName.ToUpper <> "IDRELACION" And rcol.ColumnName.ToUpper <> "TIPORELACION" And rcol.ColumnName.ToUpper <> "CONTACTO_ID" Then msg = msg & "," & rcol.ColumnName
            Next
            msg &= ") "
            ' The explicit values come first in the SELECT, in the same order as in the column
            ' list: new ID, code, source id as IDRelacion and source type letter as TipoRelacion.
            msg = msg & "SELECT " & idNvoCliente.ToString & " As ID"
            msg = msg & ",'" & codigoSql & "' As Codigo"
            msg = msg & "," & _id.ToString & " As IDRelacion"
            msg = msg & ",'" & _tipo & "' As TipoRelacion"
            For Each rcol As DataColumn In c.Columns
                If rcol.ColumnName.ToUpper <> "ID" And rcol.ColumnName.ToUpper <> "CODIGO" And rcol.ColumnName.ToUpper <> "IDRELACION" And rcol.ColumnName.ToUpper <> "TIPORELACION" And rcol.ColumnName.ToUpper <> "CONTACTO_ID" Then msg = msg & "," & rcol.ColumnName
            Next
            msg = msg & " FROM " & _contactoTipo & " where "
            msg = msg & _contactoTipo & ".id = " & _id.ToString

            ' A result of 0 from EjecutaBD is taken as a failed insert, and the conversion stops
            ' before history or source are touched.
            If EjecutaBD(msg, False) = 0 Then
                MsgBox(LeeMSG("e001"))
                c.Dispose()
                Return -1
            End If
            Dim _c As String = "C"
            ' History is moved to the new client before the source row is marked and before
            ' work-list entries are repointed.
            MoverHistorico(_id, _tipo, idNvoCliente, _c)
            msg = " update " & _contactoTipo
            ' The source row gets Robinson=1 and a conversion notice appended to its Nota, holding
            ' the new client ID and code. It also gets a back-link through IDRelacion and
            ' TipoRelacion='C'.
            msg &= " SET Robinson=1,Nota=Nota+'************ CONTACTO CONVERTIDO EN CLIENTE **************" & vbCrLf
            msg &= " NO SE PERMITE ACCESO A ESTA FICHA, Se ha creado el ID de cliente:" & idNvoCliente.ToString & " con el nemonico=" & codigoSql & "'"
            msg &= ",IDRelacion=" & idNvoCliente.ToString
            msg &= ",TipoRelacion='C'"
            msg &= " WHERE iD=" & _id.ToString
            EjecutaBD(msg, False)
            ' The old contact's work-list rows are pointed at the new client, matching on both the
            ' old ID and the old type letter.
            msg = "UPDATE ListaTrabajo SET "
            msg &= " ContactoTipo='C',ContactoID=" & idNvoCliente.ToString
            msg &= " WHERE ContactoID=" & _id.ToString
            msg &= " and ContactoTipo='" & _tipo & "' "
            EjecutaBD(msg, False)
            c.Dispose()
            Return idNvoCliente
        End If
    End Function
    Public Shared Function VentasXCliente(ByVal _ContactoID As Long, ByVal _ContactoTipo As String) As DataTable
        Try
            Dim SPNAME As String = "Ventas_GetCabecerasxCliente"
            Dim ds As New SqlDataAdapter
            Dim dt As New DataTable

            Progreso.Ver("Leyendo Ventas ", 0, 0, 0)
            Using Connection As New SqlConnection(strConexion)
                ' A newly created connection is closed, so Open always runs here.
                If Connection.State <> ConnectionState.Connecting Then
                    Connection.Open()
                End If
                Dim sqlComm As New SqlCommand(SPNAME, Connection)
                sqlComm.Parameters.Clear()
                ' All values go to the procedure as parameters, so none of them is pasted into SQL
                ' text.
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.Parameters.AddWithValue("@Usuario", vvvUsu)
                sqlComm.Parameters.AddWithValue("@Operacion", "")
                sqlComm.Parameters.AddWithValue("@ContactoID", _ContactoID)
                sqlComm.Parameters.AddWithValue("@ContactoTipo", _ContactoTipo)
                sqlComm.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                sqlComm.Parameters("@Result").Direction = ParameterDirection.Output
                ds.SelectCommand = sqlComm
                ' Fill runs the procedure and loads every returned row into dt.
                ds.Fill(dt)
                sqlComm.Dispose()
                VentasXCliente = dt
                ds.Dispose()
                dt.Dispose()
                Connection.Close()
                Connection.Dispose()
            End Using
            Return VentasXCliente
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "NorviNor.CRM.DAO.DAOContactos.VentasXCliente:")
            Return Nothing
        Finally
            Progreso.Ocultar()
        End Try
    End Function
    ''' <summary>
    ''' Runs the multi-field search procedure ContactosFindByMultiCampo and returns its rows.
    ''' _funcion picks the search mode: "1" phone numbers, "2" broad search, "3" phone, "4" code,
    ''' "5" CIF/DNI, "6" name, "7" a collaborator's contacts, "8" emails. Here it only chooses the
    ''' progress text. All arguments go to the procedure as SQL parameters. Errors are logged and
    ''' give Nothing.
    ''' </summary>
    Public Shared Function FindMulti(ByVal _funcion As String, _entidad As String, _texto As String, _registros As String, Optional colaborador As String = "*") As DataTable
        Dim msgProceso As String
        Try
            Dim SPNAME As String = "ContactosFindByMultiCampo"
            Dim ds As New SqlDataAdapter
            Dim rc As New DataTable
            Select Case _funcion
                Case "1"
                    msgProceso = "Buscando Nºs de Teléfono..."
                Case "2"
                    msgProceso = "Búsqueda amplia (puede tardar) ..."
                Case "3"
                    msgProceso = "Buscando teléfono ..."
                Case "4"
                    msgProceso = "Buscando nemónico ..."
                Case "5"
                    msgProceso = "Buscando CIF/DNI ..."
                Case "6"
                    msgProceso = "Buscando Nombre ..."
                Case "7"
                    msgProceso = "Buscando Contactos colaborador ..."
                Case "8"
                    msgProceso = "Buscando Emails ..."
            End Select
            ' Any other _funcion leaves msgProceso unset when the progress indicator is shown; the
            ' procedure still receives the value.
            Progreso.Ver(msgProceso, 0, 0, 0)
            Using Connection As New SqlConnection(strConexion)
                If Connection.State <> ConnectionState.Connecting Then
                    Connection.Open()
                End If
                Dim sqlComm As New SqlCommand(SPNAME, Connection)
                sqlComm.Parameters.Clear()
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.Parameters.AddWithValue("@Funcion", _funcion)
                sqlComm.Parameters.AddWithValue("@Entidad", _entidad)
                sqlComm.Parameters.AddWithValue("@TextFind", _texto)
                sqlComm.Parameters.AddWithValue("@Registros", _registros)
                ' An empty colaborador becomes "*", the same as the default, so passing "" and
                ' leaving the argument out behave alike.
                sqlComm.Parameters.AddWithValue("@Colaborador", IIf(colaborador = "", "*", colaborador))
                ' The shared timeout applies here because mode "2" is a broad search that can take
                ' a long time.
                sqlComm.CommandTimeout = vvvBDTimeOut
                ds.SelectCommand = sqlComm
                ds.Fill(rc)
                sqlComm.Dispose()
                FindMulti = rc
                ds.Dispose()
                rc.Dispose()
                Connection.Close()
                Connection.Dispose()
            End Using
            Return FindMulti
        Catch ex As Exception
            GrabarLog("DAOContactos", "Error Catch: FindMulti", ex.Message)
            Return Nothing
        Finally
            Progreso.Ocultar()
        End Try
    End Function
    ''' <summary>
    ''' Copies the six IBAN fields of each client into ClientesCtas when all six are filled and no
    ''' ClientesCtas row for that client already holds exactly those six values. The LEFT JOIN, with
    ''' all-empty checks on the joined side, keeps only clients without such a row. Afterwards,
    ''' every account of a client with no active account is set active, while clients that already
    ''' have one keep their flags.
    ''' </summary>
    Public Shared Sub ImportarIBANCltes()
        Dim SQL As String
        ' A client is copied only when all six IBANs are non-empty; one with IBAN1 filled and
        ' IBAN2 empty is skipped.
        SQL = String.Format("INSERT INTO ClientesCtas (Cliente, " & _
                " IBAN1, IBAN2, IBAN3, IBAN4, IBAN5, IBAN6)
                Select 
                    c.id,
        c.IBAN1,
        c.IBAN2,
        c.IBAN3,
        c.IBAN4,
        c.IBAN5,
        c.IBAN6 
From Clientes c 
	Left Join 
        ClientesCtas a
    On 
        c.id = a.Cliente
		And c.IBAN1=a.IBAN1
		And c.IBAN2=a.IBAN2
		And c.IBAN3=a.IBAN3
		And c.IBAN4=a.IBAN4
		And c.IBAN5=a.IBAN5
		And c.IBAN6=a.IBAN6
WHERE
                ISNULL(C.IBAN1,'')<>'' 
    And ISNULL(C.IBAN2,'')<>''
    And ISNULL(C.IBAN3,'')<>''
    And ISNULL(C.IBAN4,'')<>''
    And ISNULL(C.IBAN5,'')<>''
    And ISNULL(C.IBAN6,'')<>''
    And ISNULL(A.IBAN1,'')=''
    And ISNULL(A.IBAN2,'')=''
    And ISNULL(A.IBAN3,'')=''
    And ISNULL(A.IBAN4,'')=''
    And ISNULL(A.IBAN5,'')=''
    And ISNULL(A.IBAN6,'')=''")
        EjecutaBD(SQL, False)
        ' The subquery lists clients with at least one account where activa=1, and all rows of
        ' every other client get activa=1. Example: a client whose two accounts are both inactive
        ' ends up with both active.
        SQL = "update ClientesCtas Set activa=1 where cliente Not In (Select cliente from clientesctas where isnull(activa, 0)=1  group by cliente having count(*) >0)"
        EjecutaBD(SQL, False)
    End Sub
    ''' <summary>
    ''' Lists clients, prospects and contacts whose Enviodia text contains _Dia, with contact days,
    ''' order, delivery days, priority and collaborator. _cp goes into each of the three WHERE
    ''' clauses as raw SQL, so it must be a complete boolean expression such as "1=1", not a bare
    ''' value. POS is the 1-based position of _Dia in Enviodia: Enviodia "LMX" with _Dia "M" gives
    ''' 2. Errors go to BC.Avisos.Exclamacion, and the function then returns Nothing.
    ''' </summary>
    Public Shared Function BuscarContactosporEnvio(ByVal _Dia As String, ByVal _cp As String) As DataTable
        Dim SQL As String
        Try
            SQL = String.Format("select
'Cliente' as Tipo, CL.ID, CL.Nombre,
contactodia as [Días Contacto],contactoorden as [Orden],
enviodia as [Días Envío], 
CHARINDEX('{0}',Enviodia) AS POS, 
CL.PRIORIDAD AS CPR,
PR.DESCRIPCION AS PRIORIDAD, 
CL.COLABORADOR AS COP,
CO.NOMBRE AS COLABORADOR
from CLientes CL
LEFT JOIN Colaboradores CO ON CL.COLABORADOR=CO.CODIGO 
LEFT JOIN PRIORIDADES PR ON CL.PRIORIDAD=PR.CODIGO
where 
CHARINDEX ('{0}',Enviodia)>0 and {1}  
union 
select
'Potencial' as Tipo, CL.ID, CL.Nombre,
contactodia as [Días Contacto],contactoorden as [Orden],
enviodia as [Días Envío],
CHARINDEX('{0}',Enviodia) AS POS, 
CL.PRIORIDAD AS CPR,
PR.DESCRIPCION AS PRIORIDAD, 
CL.COLABORADOR AS COP,
CO.NOMBRE AS COLABORADOR
from Potenciales CL
LEFT JOIN Colaboradores CO ON CL.COLABORADOR=CO.CODIGO 
LEFT JOIN PRIORIDADES PR ON CL.PRIORIDAD=PR.CODIGO
where 
CHARINDEX ('{0}',Enviodia)>0 and {1}  
union
select
'Contacto' as Tipo, CL.ID, CL.Nombre,
contactodia as [Días Contacto],contactoorden as [Orden],
enviodia as [Días Envío],
CHARINDEX('{0}',Enviodia) AS POS, 
CL.PRIORIDAD AS CPR,
PR.DESCRIPCION AS PRIORIDAD, 
CL.COLABORADOR AS COP,
CO.NOMBRE AS COLABORADOR
from Contactos CL
LEFT JOIN Colaboradores CO ON CL.COLABORADOR=CO.CODIGO 
LEFT JOIN PRIORIDADES PR ON CL.PRIORIDAD=PR.CODIGO
where 
CHARINDEX ('{0}',Enviodia)>0 and {1} ", Replace(_Dia, "'", "''"), _cp)
            Return ObtenerDatos(SQL)
        Catch ex As Exception
            BC.Avisos.Exclamacion(ex.Message, "BuscarContactosporEnvio:")
        Finally
        End Try
    End Function
    Public Shared Function Contactos_CRUD_InsertInbound(ByVal _funcion As String, _entidad As String, _telefono As String) As String
        Dim result As String
        Try
            Dim SPNAME As String = "Contactos_CRUD"
            Dim ds As New SqlDataAdapter
            Dim rc As New DataTable
            Using Connection As New SqlConnection(strConexion)
                If Connection.State <> ConnectionState.Connecting Then
                    Connection.Open()
                End If
                Dim sqlComm As New SqlCommand(SPNAME, Connection)
                sqlComm.Parameters.Clear()
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.CommandTimeout = vvvBDTimeOut
                sqlComm.Parameters.AddWithValue("@Accion", "NC")
                sqlComm.Parameters.AddWithValue("@TipoID", _entidad)
                sqlComm.Parameters.AddWithValue("@Telefono1", _telefono)
                sqlComm.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                sqlComm.Parameters("@Result").Direction = ParameterDirection.Output
                ds.SelectCommand = sqlComm
                ds.Fill(rc)
                sqlComm.Dispose()
                ' The output parameter is read after Fill has consumed the procedure's result set,
                ' which is when SQL Server makes output values available.
                result = NoNulos(sqlComm.Parameters("@Result").Value)
                ds.Dispose()
                rc.Dispose()
                Connection.Close()
                Connection.Dispose()
            End Using
        Catch ex As Exception
            result = "KO|" & 0 & "|" & ex.Message
        Finally
        End Try
        Return result
    End Function
    Public Shared Function Contactos_CRUD_InsertInListWork(ByVal _funcion As String, _entidad As String, _contactoID As Long, _campana As String, _lista As String, _colaborador As String) As String
        Dim result As String
        Try
            Dim SPNAME As String = "Contactos_CRUD"
            Dim ds As New SqlDataAdapter
            Dim rc As New DataTable
            Using Connection As New SqlConnection(strConexion)
                If Connection.State <> ConnectionState.Connecting Then
                    Connection.Open()
                End If
                Dim sqlComm As New SqlCommand(SPNAME, Connection)
                sqlComm.Parameters.Clear()
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.CommandTimeout = vvvBDTimeOut
                sqlComm.Parameters.AddWithValue("@Accion", "NL")
                sqlComm.Parameters.AddWithValue("@TipoID", _entidad)
                sqlComm.Parameters.AddWithValue("@ID", _contactoID)
                sqlComm.Parameters.AddWithValue("@Campana", _campana)
                sqlComm.Parameters.AddWithValue("@Lista", _lista)
                sqlComm.Parameters.AddWithValue("@Colaborador", _colaborador)
                sqlComm.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                sqlComm.Parameters("@Result").Direction = ParameterDirection.Output
                ds.SelectCommand = sqlComm
                ds.Fill(rc)
                sqlComm.Dispose()
                result = NoNulos(sqlComm.Parameters("@Result").Value)
                ds.Dispose()
                rc.Dispose()
                Connection.Close()
                Connection.Dispose()
            End Using
        Catch ex As Exception
            result = "KO|" & 0 & "|" & ex.Message
        Finally
        End Try
        Return result
    End Function
    Public Shared Function ReturnNewContactID(ByVal ContactoTipo As String, ByVal Codigo As String) As Long
        Try
            Dim SPNAME As String = "Contactos_CRUD"
            Dim ds As New SqlDataAdapter
            Dim rc As New DataTable
            Using Connection As New SqlConnection(strConexion)
                If Connection.State <> ConnectionState.Connecting Then
                    Connection.Open()
                End If
                Dim sqlComm As New SqlCommand(SPNAME, Connection)
                Dim _result As String
                Dim s() As String
                Dim _newid As Long = 0
                sqlComm.Parameters.Clear()
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.CommandTimeout = vvvBDTimeOut
                sqlComm.Parameters.AddWithValue("@Accion", "NC")
                sqlComm.Parameters.AddWithValue("@TipoID", ContactoTipo)
                sqlComm.Parameters.AddWithValue("@Codigo", Codigo)
                sqlComm.Parameters.Add("@Result", SqlDbType.NVarChar, 2000)
                sqlComm.Parameters("@Result").Direction = ParameterDirection.Output
                ds.SelectCommand = sqlComm
                ds.Fill(rc)
                sqlComm.Dispose()
                _result = NoNulos(sqlComm.Parameters("@Result").Value) '/*KO/OK|idcliente/id*'
                ' Substring(0, 2) throws when @Result is shorter than two characters, e.g. empty,
                ' and the Catch then returns -1.
                If _result.Substring(0, 2) = "OK" And _result.IndexOf("|") > 0 Then
                    s = _result.Split("|"c)
                    ' Only the second field is used, so "OK|345|extra" still gives 345.
                    Long.TryParse(s(1), _newid)
                End If
                ds.Dispose()
                rc.Dispose()
                Connection.Close()
                Connection.Dispose()
                Return _newid
            End Using
        Catch ex As Exception
            GrabarLog("DAOContactos", "ReturnNewContactID", ex.Message)
            Return -1
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Blocks a contact. It sets Bloqueo=1, the reason, the server's current time and the current
    ''' user, and appends Nota to the existing notes. Only "C", "P" and "T" produce a table name.
    ''' There is no Try, so any exception from EjecutaBD reaches the caller.
    ''' </summary>
    Public Shared Sub BlockContact(ByVal Contactotipo As String, ByVal ContactoID As Long, ByVal Motivo As String, ByVal Nota As String)
        Dim SQL As String = ""
        If Contactotipo = "C" Then
            SQL &= " UPDATE Clientes "
        ElseIf Contactotipo = "P" Then
            SQL &= " UPDATE Potenciales "
        ElseIf Contactotipo = "T" Then
            SQL &= " UPDATE Contactos "
        End If
        ' Placeholders: {0} is the reason, {1} the user, {2} the ID and {3} the note. The reason
        ' and the note have their quotes doubled, while vvvUsu goes in as it is.
        SQL &= String.Format(" SET
                    Bloqueo=1
                    ,BloqueoM='{0}'
                    ,BloqueoF=getdate()
                    ,BloqueoU='{1}'
                    ,Nota=Nota+'{3}'
                WHERE 
                    ID={2}", Replace(Motivo, "'", "''"), vvvUsu, ContactoID, Replace(Nota, "'", "''"))
        EjecutaBD(SQL, False)
    End Sub
    ''' <summary>
    ''' Marks a contact whose email failed: Robinson=1, Emails=0 and the address wrapped as
    ''' "ERROR|addr|ERROR", so "a@b" becomes "ERROR|a@b|ERROR". An ID of zero or less is returned
    ''' unchanged without any update; -1 means an exception.
    ''' </summary>
    Public Shared Function UpdateErrorEmail(ByVal Contactotipo As String, ByVal ContactoID As Long) As Long
        Dim SQL As String = ""

        Try
            If ContactoID > 0 Then
                If Contactotipo = "C" Then
                    SQL &= " UPDATE Clientes "
                ElseIf Contactotipo = "P" Then
                    SQL &= " UPDATE Potenciales "
                ElseIf Contactotipo = "T" Then
                    SQL &= " UPDATE Contactos "
                End If
                SQL &= String.Format(" SET
                    Robinson=1,Emails=0
                    ,Email='ERROR|' + EMAIL +'|ERROR'
                    WHERE 
                    ID={0}", ContactoID)
                EjecutaBD(SQL, False)
            End If
            Return ContactoID
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Like GetByCIF, but limited to contacts with at least one reservas row for the same
    ''' ContactoID and type. Several reservations give several rows, and only the first is mapped.
    ''' </summary>
    Public Shared Function GetByCIFWithSales(ByVal _CIF As String, ByVal _tipo As String) As DTO.DTOCliente
        Dim x As String
        Dim rc As New DataTable
        Try
            Select Case _tipo
                Case "C"
                    x = "Clientes"
                Case "P"
                    x = "Potenciales"
                Case "T"
                    x = "Contactos"
                Case Else
                    Return Nothing
            End Select
            Dim r As New DTO.DTOCliente
            ' The type letter is written into the join condition, so reservas rows must store the
            ' same one-letter code.
            rc = ObtenerDatos(String.Format("SELECT c.* FROM {0} c inner join reservas r on c.id=r.ContactoID and r.ContactoTipo='{2}' where cif='{1}'", x, Replace(_CIF, "'", "''"), _tipo))
            If rc.Rows.Count > 0 Then
                Return RCtoDTO(rc, r)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        Finally
            rc.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns one more than the highest ID in the table for the type, e.g. 42 when the largest ID
    ''' is 41. It returns -1 for an unknown type or an error.
    ''' </summary>
    Public Shared Function NewIdForInsert(ByVal Contactotipo As String) As Long
        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            ' MAX over an empty table still returns one row holding NULL, and that value goes
            ' through NoNulosN before the +1.
            SQL &= "select max(id) as n from " & t
            r = ObtenerDatos(SQL)
            If r.Rows.Count > 0 Then
                Return NoNulosN(r.Rows(0).Item("N")) + 1
            Else
                Return 1
            End If
        Catch ex As Exception
            Return -1
        Finally
            If Not IsNothing(r) Then r.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Overwrites Telefono1, Telefono2, Fax, Movil and Nota of contact ec.ID. A property that is
    ''' Nothing is written as NULL rather than skipped, so every call sets all five columns. Returns
    ''' EjecutaBD's result, or -1 for an unknown type or an error.
    ''' </summary>
    Public Shared Function UpdatePhones(ByRef ec As DTO.DTOCliente, ByVal Contactotipo As String) As Long
        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            SQL = String.Format("UPDATE {0} SET
                            TELEFONO1={1}
                            ,TELEFONO2 = {2}
                            ,FAX={3}
                            ,MOVIL = {4}
                            ,NOTA={5} 
                            WHERE ID={6}", t, IIf(IsNothing(ec.Telefono1), "null", preTexto(ec.Telefono1)), IIf(IsNothing(ec.Telefono2), "null", preTexto(ec.Telefono2)), IIf(IsNothing(ec.Fax), "null", preTexto(ec.Fax)), IIf(IsNothing(ec.Movil), "null", preTexto(ec.Movil)), IIf(IsNothing(ec.Nota), "null", preTexto(ec.Nota)), ec.ID)
            Return EjecutaBD(SQL, False)
        Catch ex As Exception
            Return -1
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Assigns a collaborator only when the contact has none (NULL or empty), so an existing
    ''' assignment stays as it is. Returns EjecutaBD's result, or -1 for an unknown type or an
    ''' error.
    ''' </summary>
    Public Shared Function UpdateColaborador(ByVal Contactotipo As String, ByVal contactoId As Long, ByVal colaborador As String) As Long
        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            ' The ISNULL condition in the WHERE makes the update a no-op for a contact that
            ' already has a collaborator, so repeated calls don't overwrite the first one.
            SQL = String.Format("UPDATE {0} SET
                            COLABORADOR='{1}'  WHERE ID={2} AND ISNULL(COLABORADOR,'')=''", t, Replace(colaborador, "'", "''"), contactoId)
            Return EjecutaBD(SQL, False)
        Catch ex As Exception
            Return -1
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Sets Robinson on the contact row and then on all its ListaTrabajo entries of the same type.
    ''' It returns the second update's result, or -1 for an unknown type or an error.
    ''' </summary>
    Public Shared Function UpdateRobinson(ByVal Contactotipo As String, ByVal contactoId As Long) As Long

        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            SQL = String.Format("UPDATE {0} SET robinson=1  WHERE ID={1} ", t, contactoId)
            EjecutaBD(SQL, False)
            ' Work-list entries are matched on both ID and the one-letter type, since the same ID
            ' can exist in each contact table.
            SQL = String.Format("update ListaTrabajo set robinson=1 where contactoID={0} and ContactoTipo='{1}'", contactoId, Contactotipo)
            Return EjecutaBD(SQL, False)
        Catch ex As Exception
            Return -1
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Inserts a contact with only name, CIF, phone, office and note, writing NULL for any of them
    ''' that is Nothing, and returns its ID. It returns 0 if the follow-up select finds no row, or
    ''' -1 for an unknown type or an error.
    ''' </summary>
    Public Shared Function InsertParcial(ByRef ec As DTO.DTOCliente, ByVal Contactotipo As String) As Long
        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            ' The ID is computed inside the INSERT as the current maximum plus one. The second
            ' statement finds the new row through SCOPE_IDENTITY(), which relies on Contacto_ID
            ' being the table's identity column, and the ID read back comes from that statement.
            SQL = String.Format("INSERT INTO {0} (ID,NOMBRE,CIF,TELEFONO1,OFICINA,NOTA) VALUES (
                            (SELECT MAX(isnull(ID,0))+1 FROM {0} AS ID) ,{1},{2},{3},{4},{5});
                            SELECT ID FROM {0} WHERE Contacto_ID=SCOPE_IDENTITY(); ", t, IIf(IsNothing(ec.Nombre), "null", preTexto(ec.Nombre)), IIf(IsNothing(ec.CIF), "null", preTexto(ec.CIF)), IIf(IsNothing(ec.Telefono1), "null", preTexto(ec.Telefono1)), IIf(IsNothing(ec.Oficina), "null", preTexto(ec.Oficina)), IIf(IsNothing(ec.Nota), "null", preTexto(ec.Nota)))
            r = ObtenerDatos(SQL)
            If r.Rows.Count > 0 Then
                Return NoNulosN(r.Rows(0).Item("ID"))
            Else
                Return 0
            End If
        Catch ex As Exception
            Return -1
        Finally
            If Not IsNothing(r) Then r.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Creates a row holding only an ID and returns that ID. The ID is the highest ID plus one, or
    ''' 1 when no row comes back; -1 means an unknown type or an error. EjecutaBD's result isn't
    ''' checked before n is returned.
    ''' </summary>
    Public Shared Function InsertEmpty(ByVal Contactotipo As String) As Long
        Dim SQL As String = ""
        Dim t As String = ""
        Dim r As New DataTable
        Dim n As Long = 1
        Try
            If Contactotipo = "C" Then
                t &= " Clientes "
            ElseIf Contactotipo = "P" Then
                t &= " Potenciales "
            ElseIf Contactotipo = "T" Then
                t &= " Contactos "
            End If
            If t = "" Then
                Return -1
            End If
            SQL = String.Format("SELECT MAX(ID) AS N FROM {0} ", t)
            r = ObtenerDatos(SQL)
            If Not IsNothing(r) Then
                If r.Rows.Count > 0 Then
                    n = NoNulosN(r.Rows(0).Item("N")) + 1
                End If
            End If
            ' The row is created with just the ID, so every other column starts with its default
            ' or NULL.
            SQL = String.Format("INSERT INTO {0} (ID) VALUES ({1})", t, n)
            EjecutaBD(SQL, False)
            Return n
        Catch ex As Exception
            Return -1
        Finally
            If Not IsNothing(r) Then r.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Snapshots a contact's current row into Clientes_H, with TipoID set to the contact type
    ''' letter, Fecha to the server time and Usuario to the current user. The INSERT and SELECT
    ''' column lists must keep the same order and length, so a column added to one must be added to
    ''' the other. UpdatePartialDataByTypeAndID(DTOCliente) and UpdateFromEntity call it before they
    ''' update.
    ''' </summary>
    Public Shared Sub Backup(ByVal ContactoTipo As String, ContactoId As Long)
        Dim q As String
        Dim t As String = BC.BCContactos.ReturnTableByContactType(ContactoTipo)
        ' Exits when the type maps to no table.
        If IsNothing(t) Then Exit Sub
        ' Placeholders: {0} is the type letter, {1} the ID, {2} the table name and {3} the user.
        ' The table name sits inside [dbo].[...], so it must be a bare name.
        q = String.Format("INSERT INTO Clientes_H(
					[ID]
					,[Tipo]
					,[TipoID]
					,[CIF]
					,[Nombre]
					,[Contacto]
					,[Telefono1]
					,[Telefono2]
					,[Movil]
					,[Fax]
					,[TipoVia]
					,[Direccion]
					,[DireccionL1]
					,[Poblacion]
					,[CP]
					,[Provincia]
					,[Actividad]
					,[Origen]
					,[TipoClte]
					,[Zona]
					,[Email]
					,[Web]
					,[Facebook]
					,[Twitter]
					,[Skype]
					,[Talk]
					,[LOPD]
					,[Correspondencia]
					,[SMS]
					,[Emails]
					,[FP]
					,[Nota]
					,[Alta]
					,[Oficina]
					,[Tarjeta]
					,[Validez]
					,[ENIF]
					,[Colaborador]
					,[Nacimiento]
					,[Edad]
					,[Robinson]
					,[Desde]
					,[Hasta]
					,[ContactoCargo]
					,[ContactoTel1]
					,[ContactoTel2]
					,[ContactoMovil]
					,[ContactoExt]
					,[ContactoEmail]
					,[CarneC]
					,[CarneM]
					,[FechaC]
					,[FechaM]
					,[Sexo]
					,[ECivil]
					,[Alias]
					,[Pais]
					,[EdadA]
					,[Codigo]
					,[Descripcion]
					,[Orden]
					,[Saldo]
					,[DatosAno]
					,[Facturacion]
					,[Empleados]
					,[Capital]
					,[Ebitda]
					,[Resultado]
					,[PatrimonioNeto]
					,[VA]
					,[SPS]
					,[CNAE]
					,[IBAN1]
					,[IBAN2]
					,[IBAN3]
					,[IBAN4]
					,[IBAN5]
					,[IBAN6]
					,[AceptaFax]
					,[Tratamiento]
					,[NombrePropio]
					,[FecUFra]
					,[Adeudo]
					,[FecMandato]
					,[Deudor]
					,[FMandato]
					,[DiaP]
					,[UltimaA]
					,[UltimoR]
					,[UltimaC]
					,[UltimaL]
					,[UltimaF]
					,[UltimaN]
					,[Bloqueo]
					,[BloqueoM]
					,[BloqueoF]
					,[Latitud]
					,[Longitud]
					,[UltimaFR]
					,[Desde2]
					,[Hasta2]
					,[BloqueoU]
					,[IDRelacion]
					,[TipoRelacion]
					,[TipoRE]
					,[pDto1]
					,[pDto2]
					,[Portes]
					,[CCC]
					,[Categoria]
					,[Prioridad]
					,[CampoLibre]
					,[Periodicidad]
					,[ContactoDia]
					,[ContactoOrden]
					,[UltimoO]
					,[Ruta]
					,[FecVacDesde]
					,[FecVacHasta]
					,[Fecha]
					,[Usuario]
					)
				  select 
  					[ID]
					,[Tipo]
					,'{0}' as [TipoID]
					,[CIF]
					,[Nombre]
					,[Contacto]
					,[Telefono1]
					,[Telefono2]
					,[Movil]
					,[Fax]
					,[TipoVia]
					,[Direccion]
					,[DireccionL1]
					,[Poblacion]
					,[CP]
					,[Provincia]
					,[Actividad]
					,[Origen]
					,[TipoClte]
					,[Zona]
					,[Email]
					,[Web]
					,[Facebook]
					,[Twitter]
					,[Skype]
					,[Talk]
					,[LOPD]
					,[Correspondencia]
					,[SMS]
					,[Emails]
					,[FP]
					,[Nota]
					,[Alta]
					,[Oficina]
					,[Tarjeta]
					,[Validez]
					,[ENIF]
					,[Colaborador]
					,[Nacimiento]
					,[Edad]
					,[Robinson]
					,[Desde]
					,[Hasta]
					,[ContactoCargo]
					,[ContactoTel1]
					,[ContactoTel2]
					,[ContactoMovil]
					,[ContactoExt]
					,[ContactoEmail]
					,[CarneC]
					,[CarneM]
					,[FechaC]
					,[FechaM]
					,[Sexo]
					,[ECivil]
					,[Alias]
					,[Pais]
					,[EdadA]
					,[Codigo]
					,[Descripcion]
					,[Orden]
					,[Saldo]
					,[DatosAno]
					,[Facturacion]
					,[Empleados]
					,[Capital]
					,[Ebitda]
					,[Resultado]
					,[PatrimonioNeto]
					,[VA]
					,[SPS]
					,[CNAE]
					,[IBAN1]
					,[IBAN2]
					,[IBAN3]
					,[IBAN4]
					,[IBAN5]
					,[IBAN6]
					,[AceptaFax]
					,[Tratamiento]
					,[NombrePropio]
					,[FecUFra]
					,[Adeudo]
					,[FecMandato]
					,[Deudor]
					,[FMandato]
					,[DiaP]
					,[UltimaA]
					,[UltimoR]
					,[UltimaC]
					,[UltimaL]
					,[UltimaF]
					,[UltimaN]
					,[Bloqueo]
					,[BloqueoM]
					,[BloqueoF]
					,[Latitud]
					,[Longitud]
					,[UltimaFR]
					,[Desde2]
					,[Hasta2]
					,[BloqueoU]
					,[IDRelacion]
					,[TipoRelacion]
					,[TipoRE]
					,[pDto1]
					,[pDto2]
					,[Portes]
					,[CCC]
					,[Categoria]
					,[Prioridad]
					,[CampoLibre]
					,[Periodicidad]
					,[ContactoDia]
					,[ContactoOrden]
					,[UltimoO]
					,[Ruta]
					,[FecVacDesde]
					,[FecVacHasta]
					,getdate() as [Fecha]
					,'{3}' as [Usuario]
					
		  FROM
			 [dbo].[{2}]
		  where 
			ID={1}", ContactoTipo, ContactoId, t, vvvUsu)
        ' There is no Try here, so an error from EjecutaBD reaches the caller.
        EjecutaBD(q, False)
    End Sub
    ''' <summary>
    ''' Writes the current row or rows with ID contactoId from table t to the log as "Column:value|"
    ''' pairs, e.g. "ID:15|Nombre:X|Fax:null|". Nothing happens when contactoId is 0.
    ''' </summary>
    Private Shared Sub BackupInLogFile(ByVal t As String, ByVal contactoId As Long)
        If NoNulosN(contactoId) = 0 Then Exit Sub
        Dim msg As String = ""
        Dim rc As New DataTable
        rc = ObtenerDatos(String.Format("select * from {0} WHERE ID={1}", t, contactoId))
        If rc.Rows.Count > 0 Then
            Dim r As Integer
            For r = 0 To rc.Rows.Count - 1
                Dim c As Integer
                For c = 0 To rc.Columns.Count - 1
                    msg &= rc.Columns(c).ColumnName & ":"
                    ' The runtime type of each value picks the conversion. DBNull is written as
                    ' the word null, Int32 goes through NoNulosN, Boolean through NoNulosBool, and
                    ' anything else through NoNulos.
                    Dim t1 As String = rc.Rows(r)(c).GetType().ToString
                    Select Case t1
                        Case "System.Int32"
                            msg &= NoNulosN(rc.Rows(r)(c)).ToString
                        Case "System.Boolean"
                            msg &= NoNulosBool(rc.Rows(r)(c)).ToString
                        Case "System.DBNull"
                            msg &= "null"
                        Case "System.String"
                            msg &= NoNulos(rc.Rows(r)(c)).ToString
                        Case Else
                            msg &= NoNulos(rc.Rows(r)(c)).ToString
                    End Select
                    msg &= "|"
                Next
                ' One log entry is written after all columns of a row have been appended.
                GrabarLog("ACCIONES:ACTUALIZAR CONTACTO", "Datos Anteriores", msg)
            Next
        End If
        rc.Dispose()
    End Sub
    ''' <summary>
    ''' Logs the current user together with the before and after DTOs, each of which String.Format
    ''' turns into text with its ToString.
    ''' </summary>
    Private Shared Sub LogChangesUpdate(ByVal antes As DTO.DTOCliente, ByVal despues As DTO.DTOCliente)
        Dim msg As String
        msg = String.Format("Usuario:{0}|Antes:{1}|Después:{2}", vvvUsu, antes, despues)
        GrabarLog("DAOContactos", "UPDATE", msg)
    End Sub
    ''' <summary>
    ''' Saves a DTOCliente to the contact's table, writing only the properties that are not Nothing;
    ''' Tipo is always written. Result codes: "KO|-1" for missing arguments, "KO|-2" for a type
    ''' other than C, P or T, "KO|-3" for an ID of zero or less, "KO|-4|message" on an exception,
    ''' and otherwise "OK|" plus EjecutaBD's result. Before the UPDATE, the old row is logged,
    ''' copied to Clientes_H and reloaded for a before/after log.
    ''' </summary>
    Public Shared Function UpdateFromEntity(ByVal contactoTipo As String, _
                                            ByVal contactoId As Long, _
                                            ByVal c As DTO.DTOCliente) As String
        Dim t As String
        Try
            If IsNothing(contactoTipo) Or IsNothing(contactoId) Or IsNothing(c) Then
                Return "KO|" & -1
            End If
            ' Checked before the table lookup, so an invalid type never reaches
            ' ReturnTableByContactType.
            If contactoTipo <> "C" And contactoTipo <> "T" And contactoTipo <> "P" Then
                Return "KO|" & -2
            End If
            If contactoId <= 0 Then
                Return "KO|" & -3
            End If
            t = BC.BCContactos.ReturnTableByContactType(contactoTipo)
            ' The three before-update captures run in this order, and all of them read the row
            ' before the UPDATE. Moving any of them after it would record the new values.
            BackupInLogFile(t, contactoId)
            Backup(contactoTipo, contactoId)
            Dim msg As String
            Dim anterior As New DTO.DTOCliente
            anterior = GetByIDandType(contactoId, contactoTipo)
            ' The change log is skipped when the row can't be reloaded, but the update still goes
            ' ahead.
            If Not IsNothing(anterior) Then LogChangesUpdate(anterior, c)
            With c
                msg = String.Format("UPDATE {0} SET ", t)
                ' Tipo opens the SET list without a separator and every later clause is prefixed
                ' with vCo. A new field must follow that pattern and must never be placed first.
                msg &= "Tipo=" & preTexto(.Tipo)
                ' Most text fields are trimmed before preTexto. Telefono1, Telefono2, Movil,
                ' Desde, Hasta and several codes are written untrimmed. An empty string is still
                ' written; only Nothing is skipped.
                If Not IsNothing(.TipoID) Then msg &= vCo & "TipoID=" & preTexto(.TipoID.Trim)
                If Not IsNothing(.CIF) Then msg &= vCo & "CIF=" & preTexto(.CIF.Trim)
                If Not IsNothing(.CampoLibre) Then msg &= vCo & "CampoLibre=" & preTexto(.CampoLibre.Trim)
                If Not IsNothing(.Codigo) Then msg &= vCo & "Codigo=" & preTexto(.Codigo.Trim)
                If Not IsNothing(.Nombre) Then msg &= vCo & "Nombre=" & preTexto(.Nombre.Trim)
                If Not IsNothing(.AliasC) Then msg &= vCo & "Alias=" & preTexto(.AliasC.Trim)
                If Not IsNothing(.Descripcion) Then msg &= vCo & "Descripcion=" & preTexto(.Descripcion.Trim)
                If Not IsNothing(.Colaborador) Then msg &= vCo & "Colaborador=" & preTexto(.Colaborador.Trim)
                If Not IsNothing(.Nota) Then msg &= vCo & "Nota=" & preTexto(.Nota.Trim)
                If Not IsNothing(.Orden) Then msg &= vCo & "Orden=" & preTexto(.Orden.Trim)

                If Not IsNothing(.TipoRelacion) Then msg &= vCo & "TipoRelacion=" & preTexto(.TipoRelacion.Trim)
                ' IDRelacion and the other numeric fields go through fsqEntero or fsqDecimal, not
                ' preTexto.
                If Not IsNothing(.IDRelacion) Then msg &= vCo & "IDRelacion=" & fsqEntero(.IDRelacion)

                If Not IsNothing(.Contacto) Then msg &= vCo & "Contacto=" & preTexto(.Contacto.Trim)
                If Not IsNothing(.ContactoCargo) Then msg &= vCo & "ContactoCargo=" & preTexto(.ContactoCargo.Trim)
                If Not IsNothing(.Tratamiento) Then msg &= vCo & "Tratamiento=" & preTexto(.Tratamiento.Trim)
                If Not IsNothing(.NombrePropio) Then msg &= vCo & "NombrePropio=" & preTexto(.NombrePropio.Trim)
                If Not IsNothing(.ContactoTel1) Then msg &= vCo & "ContactoTel1=" & preTexto(.ContactoTel1.Trim)
                If Not IsNothing(.ContactoTel2) Then msg &= vCo & "ContactoTel2=" & preTexto(.ContactoTel2.Trim)
                If Not IsNothing(.ContactoMovil) Then msg &= vCo & "ContactoMovil=" & preTexto(.ContactoMovil.Trim)
                If Not IsNothing(.ContactoExt) Then msg &= vCo & "ContactoExt=" & preTexto(.ContactoExt.Trim)
                If Not IsNothing(.ContactoEmail) Then msg &= vCo & "ContactoEmail=" & preTexto(.ContactoEmail.Trim)

                If Not IsNothing(.Oficina) Then msg &= vCo & "Oficina=" & preTexto(.Oficina.Trim)

                If Not IsNothing(.TipoVia) Then msg &= vCo & "TipoVia=" & preTexto(.TipoVia.Trim)
                If Not IsNothing(.Direccion) Then msg &= vCo & "Direccion=" & preTexto(Trim(.Direccion.Trim))
                If Not IsNothing(.DireccionL1) Then msg &= vCo & "DireccionL1=" & preTexto(Trim(.DireccionL1.Trim))
                If Not IsNothing(.CP) Then msg &= vCo & "Cp=" & preTexto(.CP.Trim)
                If Not IsNothing(.Poblacion) Then msg &= vCo & "Poblacion=" & preTexto(.Poblacion.Trim)
                If Not IsNothing(.Provincia) Then msg &= vCo & "Provincia=" & preTexto(.Provincia.Trim)
                If Not IsNothing(.Latitud) Then msg &= vCo & "Latitud=" & preTexto(.Latitud.Trim)
                If Not IsNothing(.Longitud) Then msg &= vCo & "Longitud=" & preTexto(.Longitud.Trim)
                If Not IsNothing(.Pais) Then msg &= vCo & "Pais=" & preTexto(.Pais.Trim)

                If Not IsNothing(.Email) Then msg &= vCo & "Email=" & preTexto(.Email.Trim)
                If Not IsNothing(.Web) Then msg &= vCo & "Web=" & preTexto(.Web.Trim)
                If Not IsNothing(.Facebook) Then msg &= vCo & "Facebook=" & preTexto(.Facebook.Trim)
                If Not IsNothing(.Twitter) Then msg &= vCo & "Twitter=" & preTexto(.Twitter.Trim)
                If Not IsNothing(.Skype) Then msg &= vCo & "Skype=" & preTexto(.Skype.Trim)
                If Not IsNothing(.Talk) Then msg &= vCo & "Talk=" & preTexto(.Talk.Trim)

                If Not IsNothing(.Telefono1) Then msg &= vCo & "Telefono1=" & preTexto(.Telefono1)
                If Not IsNothing(.Telefono2) Then msg &= vCo & "Telefono2=" & preTexto(.Telefono2)
                If Not IsNothing(.Movil) Then msg &= vCo & "Movil=" & preTexto(.Movil)
                If Not IsNothing(.Fax) Then msg &= vCo & "Fax=" & preTexto(Trim(.Fax))

                ' Dates go through FecSql, except UltimaF, which uses FecHoraSql.
                If Not IsNothing(.Fecvacdesde) Then msg &= vCo & "FecVacDesde=" & FecSql(.Fecvacdesde)
                If Not IsNothing(.Fecvachasta) Then msg &= vCo & "FecVacHasta=" & FecSql(.Fecvachasta)
                If Not IsNothing(.Desde) Then msg &= vCo & "Desde=" & preTexto(.Desde)
                If Not IsNothing(.Desde2) Then msg &= vCo & "Desde2=" & preTexto(.Desde2)
                If Not IsNothing(.Hasta) Then msg &= vCo & "Hasta=" & preTexto(.Hasta)
                If Not IsNothing(.Hasta2) Then msg &= vCo & "Hasta2=" & preTexto(.Hasta2)

                If Not IsNothing(.Alta) Then msg &= vCo & "Alta=" & FecSql(.Alta)
                If Not IsNothing(.Nacimiento) Then msg &= vCo & "Nacimiento=" & FecSql(.Nacimiento)
                If Not IsNothing(.FechaC) Then msg &= vCo & "FechaC=" & FecSql(.FechaC)
                If Not IsNothing(.FechaM) Then msg &= vCo & "FechaM=" & FecSql(.FechaM)

                If Not IsNothing(.UltimaA) Then msg &= vCo & "UltimaA=" & preTexto(.UltimaA.Trim)
                If Not IsNothing(.UltimoR) Then msg &= vCo & "UltimoR=" & preTexto(.UltimoR.Trim)
                If Not IsNothing(.UltimaC) Then msg &= vCo & "UltimaC=" & preTexto(.UltimaC.Trim)
                If Not IsNothing(.UltimaL) Then msg &= vCo & "UltimaL=" & preTexto(.UltimaL.Trim)
                If Not IsNothing(.UltimaF) Then msg &= vCo & "UltimaF=" & FecHoraSql(.UltimaF)
                If Not IsNothing(.UltimaN) Then msg &= vCo & "UltimaN=" & preTexto(.UltimaN.Trim)
                If Not IsNothing(.UltimoO) Then msg &= vCo & "UltimoO=" & preTexto(.UltimoO)

                If Not IsNothing(.Saldo) Then msg &= vCo & "Saldo=" & fsqDecimal(.Saldo)
                If Not IsNothing(.DatosAno) Then msg &= vCo & "DatosAno=" & fsqEntero(.DatosAno)
                If Not IsNothing(.Facturacion) Then msg &= vCo & "Facturacion=" & fsqDecimal(.Facturacion)
                If Not IsNothing(.Empleados) Then msg &= vCo & "Empleados=" & fsqEntero(.Empleados)
                If Not IsNothing(.Capital) Then msg &= vCo & "Capital=" & fsqDecimal(.Capital)
                If Not IsNothing(.Ebitda) Then msg &= vCo & "Ebitda=" & fsqDecimal(.Ebitda)
                If Not IsNothing(.Resultado) Then msg &= vCo & "Resultado=" & fsqDecimal(.Resultado)
                If Not IsNothing(.PatrimonioNeto) Then msg &= vCo & "PatrimonioNeto=" & fsqDecimal(.PatrimonioNeto)
                If Not IsNothing(.VA) Then msg &= vCo & "VA=" & fsqDecimal(.VA)

                If Not IsNothing(.SPS) Then msg &= vCo & "SPS=" & preTexto(.SPS.Trim)
                If Not IsNothing(.CNAE) Then msg &= vCo & "CNAE=" & preTexto(.CNAE.Trim)

                If Not IsNothing(.FecUFra) Then msg &= vCo & "FecUFra=" & FecSql(.FecUFra)
                If Not IsNothing(.UltimaFR) Then msg &= vCo & "UltimaFR=" & FecSql(.UltimaFR)

                If Not IsNothing(.FecMandato) Then msg &= vCo & "FecMandato=" & FecSql(.FecMandato)
                If Not IsNothing(.DiaP) Then msg &= vCo & "DiaP=" & fsqEntero(.DiaP)
                If Not IsNothing(.FMandato) Then msg &= vCo & "FMandato=" & preTexto(.FMandato)
                If Not IsNothing(.Deudor) Then msg &= vCo & "Deudor=" & preTexto(.Deudor)
                If Not IsNothing(.Adeudo) Then msg &= vCo & "Adeudo=" & preTexto(.Adeudo)
                If Not IsNothing(.TipoRE) Then msg &= vCo & "TipoRE=" & preTexto(.TipoRE)
                If Not IsNothing(.pDto1) Then msg &= vCo & "pDto1=" & fsqDecimal(.pDto1)
                If Not IsNothing(.pDto2) Then msg &= vCo & "pDto2=" & fsqDecimal(.pDto2)
                If Not IsNothing(.Portes) Then msg &= vCo & "Portes=" & fsqDecimal(.Portes)

                If Not IsNothing(.Actividad) Then msg &= vCo & "Actividad=" & preTexto(.Actividad)
                If Not IsNothing(.Origen) Then msg &= vCo & "Origen=" & preTexto(.Origen)
                If Not IsNothing(.TipoClte) Then msg &= vCo & "TipoClte=" & preTexto(.TipoClte)
                If Not IsNothing(.Zona) Then msg &= vCo & "Zona=" & preTexto(.Zona)
                If Not IsNothing(.Categoria) Then msg &= vCo & "Categoria=" & preTexto(.Categoria)
                If Not IsNothing(.Prioridad) Then msg &= vCo & "Prioridad=" & preTexto(.Prioridad)

                ' Flags are written as 0 or 1 through Convert.ToInt32.
                If Not IsNothing(.Bloqueo) Then msg &= vCo & "Bloqueo=" & Convert.ToInt32(.Bloqueo)
                If Not IsNothing(.BloqueoM) Then msg &= vCo & "BloqueoM=" & preTexto(.BloqueoM.Trim)
                If Not IsNothing(.BloqueoU) Then msg &= vCo & "BloqueoU=" & preTexto(.BloqueoU.Trim)
                If Not IsNothing(.BloqueoF) Then msg &= vCo & "BloqueoF=" & FecSql(.BloqueoF)

                If Not IsNothing(.Sexo) Then msg &= vCo & "Sexo=" & preTexto(.Sexo.Trim)
                If Not IsNothing(.ECivil) Then msg &= vCo & "ECivil=" & preTexto(.ECivil)
                If Not IsNothing(.Edad) Then msg &= vCo & "Edad=" & fsqEntero(.Edad)
                If Not IsNothing(.EdadA) Then msg &= vCo & "EdadA=" & fsqEntero(.EdadA)
                If Not IsNothing(.CarneC) Then msg &= vCo & "CarneC=" & preTexto(.CarneC.Trim)
                If Not IsNothing(.CarneM) Then msg &= vCo & "CarneM=" & preTexto(.CarneM.Trim)

                If Not IsNothing(.Robinson) Then msg &= vCo & "Robinson=" & Convert.ToInt32(.Robinson)
                If Not IsNothing(.ENIF) Then msg &= vCo & "ENIF=" & Convert.ToInt32(.ENIF)
                If Not IsNothing(.LOPD) Then msg &= vCo & "LOPD=" & Convert.ToInt32(.LOPD)
                If Not IsNothing(.Correspondencia) Then msg &= vCo & "Correspondencia=" & Convert.ToInt32(.Correspondencia)
                If Not IsNothing(.SMS) Then msg &= vCo & "SMS=" & Convert.ToInt32(.SMS)
                If Not IsNothing(.Emails) Then msg &= vCo & "Emails=" & Convert.ToInt32(.Emails)
                If Not IsNothing(.AceptaFax) Then msg &= vCo & "AceptaFax=" & Convert.ToInt32(.AceptaFax)
                If Not IsNothing(.FP) Then msg &= vCo & "FP=" & preTexto(.FP)
                ' The card number is encrypted with Utils.CriptoUtil.Encriptar and written only
                ' when non-empty, so an empty Tarjeta keeps the stored value instead of clearing
                ' it.
                If Not IsNothing(.Tarjeta) Then If .Tarjeta.Length > 0 Then msg &= vCo & "Tarjeta=" & preTexto(Utils.CriptoUtil.Encriptar(.Tarjeta.Trim))
                If Not IsNothing(.Validez) Then msg &= vCo & "Validez=" & preTexto(.Validez.Trim)

                If Not IsNothing(.IBAN1) Then msg &= vCo & "IBAN1=" & preTexto(.IBAN1.Trim)
                If Not IsNothing(.IBAN2) Then msg &= vCo & "IBAN2=" & preTexto(.IBAN2.Trim)
                If Not IsNothing(.IBAN3) Then msg &= vCo & "IBAN3=" & preTexto(.IBAN3.Trim)
                If Not IsNothing(.IBAN4) Then msg &= vCo & "IBAN4=" & preTexto(.IBAN4.Trim)
                If Not IsNothing(.IBAN5) Then msg &= vCo & "IBAN5=" & preTexto(.IBAN5.Trim)
                If Not IsNothing(.IBAN6) Then msg &= vCo & "IBAN6=" & preTexto(.IBAN6.Trim)

                If Not IsNothing(.CCC) Then msg &= vCo & "ccc=" & preTexto(.CCC)
                If Not IsNothing(.Periodicidad) Then msg &= vCo & "Periodicidad=" & preTexto(.Periodicidad.Trim)
                If Not IsNothing(.ContactoDia) Then msg &= vCo & "ContactoDia=" & preTexto(.ContactoDia.Trim)
                If Not IsNothing(.ContactoOrden) Then msg &= vCo & "ContactoOrden=" & preTexto(.ContactoOrden.Trim)
                If Not IsNothing(.EnvioDia) Then msg &= vCo & "EnvioDia=" & preTexto(.EnvioDia.Trim)
                If Not IsNothing(.ruta) Then msg &= vCo & "ruta=" & preTexto(.ruta.Trim)
                ' The WHERE uses the contactoId argument, not c.ID, so the DTO's own ID has no
                ' effect on which row is updated.
                msg &= " where id=" & fsqEntero(contactoId)
            End With
            Return "OK|" & EjecutaBD(msg, False).ToString
        Catch ex As Exception
            Return "KO|" & -4 & "|" & ex.Message
        End Try
    End Function
End Class
End Namespace
