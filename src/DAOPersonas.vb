''' <summary>
''' Reads and writes rows of the PERSONAS table by building SQL text directly and passing it to
''' shared helpers. EjecutaBDEscalar runs the insert, EjecutaBD runs updates and logical deletes,
''' and ObtenerDatos runs reads. Insert and Update render the same column set with the same
''' conventions: each Personas string field goes through SqlTexto and is quoted, and an unset field
''' becomes a bare null literal. The write methods report failure through a sentinel return value
''' instead of throwing. GetPersonasByContactoTipoAndContactoID binds a filtered listing straight to
''' a grid and then formats its columns by their SQL aliases.
''' </summary>
Public Class DAOPersonas

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Brien
    ''' becomes O''Brien; the caller adds the surrounding quotes.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        ' Nothing passes through instead of reaching Replace; this matters because IIf evaluates
        ' both of its branches, so the quoted branch is built even for unset fields and must not
        ' throw.
        If IsNothing(valor) Then Return valor
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The result is the new row's identity from the trailing SELECT, or 0 when any exception
    ''' occurs; isnull also yields 0 if SCOPE_IDENTITY gives no value, so 0 means no id was obtained
    ''' either way.
    ''' </summary>
    Public Shared Function Insert(ByVal persona As Personas) As Long
        Try
            ' Placeholders {0} to {27} map by position to the 28 arguments below. ContactoID is
            ' inlined as a number, and ContactoTipo is always quoted, so an unset ContactoTipo is
            ' stored as an empty string rather than null. Flag fields are written as numbers via
            ' Convert.ToInt32, e.g. True gives 1.
            Dim sql As String = String.Format("INSERT INTO PERSONAS (
      [ContactoID]
      ,[ContactoTipo]
      ,[Cargo]
      ,[Nombre]
      ,[Tratamiento]
      ,[NombreP]
      ,[Email]
      ,[D1]
      ,[D2]
      ,[D3]
      ,[D4]
      ,[D5]
      ,[Telefono1]
      ,[Extension]
      ,[Telefono2]
      ,[Movil]
      ,[Fax]
      ,[NIF]
      ,[Robinson]
      ,[Emails]
      ,[SMSs]
      ,[Faxes]
      ,[LOPD],[AfiliacionSS],[GrupoCotizacion],[CampoLibre],[SEXO],[DISCAPACIDAD]) VALUES (
       {0}
      ,'{1}'
      ,{2}
      ,{3}
      ,{4}
      ,{5}
      ,{6}
      ,{7}
      ,{8}
      ,{9}
      ,{10}
      ,{11}
      ,{12}
      ,{13}
      ,{14}
      ,{15}
      ,{16}
      ,{17}
      ,{18},{19},{20},{21},{22},{23},{24},{25},{26},{27}); SELECT isnull(SCOPE_IDENTITY(),0) AS [SCOPE_IDENTITY];",
      persona.ContactoID,
      SqlTexto(persona.ContactoTipo),
      IIf(IsNothing(persona.Cargo), "null", "'" & SqlTexto(persona.Cargo) & "'"),
      IIf(IsNothing(persona.Nombre), "null", "'" & SqlTexto(persona.Nombre) & "'"),
      IIf(IsNothing(persona.Tratamiento), "null", "'" & SqlTexto(persona.Tratamiento) & "'"),
      IIf(IsNothing(persona.NombreP), "null", "'" & SqlTexto(persona.NombreP) & "'"),
      IIf(IsNothing(persona.Email), "null", "'" & SqlTexto(persona.Email) & "'"),
      IIf(IsNothing(persona.D1), "null", "'" & SqlTexto(persona.D1) & "'"),
      IIf(IsNothing(persona.D2), "null", "'" & SqlTexto(persona.D2) & "'"),
      IIf(IsNothing(persona.D3), "null", "'" & SqlTexto(persona.D3) & "'"),
      IIf(IsNothing(persona.D4), "null", "'" & SqlTexto(persona.D4) & "'"),
      IIf(IsNothing(persona.D5), "null", "'" & SqlTexto(persona.D5) & "'"),
      IIf(IsNothing(persona.Telefono1), "null", "'" & SqlTexto(persona.Telefono1) & "'"),
      IIf(IsNothing(persona.Extension), "null", "'" & SqlTexto(persona.Extension) & "'"),
      IIf(IsNothing(persona.Telefono2), "null", "'" & SqlTexto(persona.Telefono2) & "'"),
      IIf(IsNothing(persona.Movil), "null", "'" & SqlTexto(persona.Movil) & "'"),
      IIf(IsNothing(persona.Fax), "null", "'" & SqlTexto(persona.Fax) & "'"),
      IIf(IsNothing(persona.NIF), "null", "'" & SqlTexto(persona.NIF) & "'"),
      IIf(IsNothing(persona.Robinson), "null", Convert.ToInt32(persona.Robinson).ToString()),
      IIf(IsNothing(persona.Emails), "null", Convert.ToInt32(persona.Emails).ToString()),
      IIf(IsNothing(persona.SMSs), "null", Convert.ToInt32(persona.SMSs).ToString()),
      IIf(IsNothing(persona.Faxes), "null", Convert.ToInt32(persona.Faxes).ToString()),
      IIf(IsNothing(persona.LOPD), "null", Convert.ToInt32(persona.LOPD).ToString()),
      IIf(IsNothing(persona.AfiliacionSS), "null", "'" & SqlTexto(persona.AfiliacionSS) & "'"),
              IIf(IsNothing(persona.GrupoCotizacion), "null", "'" & SqlTexto(persona.GrupoCotizacion) & "'"),
              IIf(IsNothing(persona.CampoLibre), "null", "'" & SqlTexto(persona.CampoLibre) & "'"),
              IIf(IsNothing(persona.SEXO), "null", "'" & SqlTexto(persona.SEXO) & "'"),
              IIf(IsNothing(persona.DISCAPACIDAD), "null", "'" & SqlTexto(persona.DISCAPACIDAD) & "'")
                     )
            Return EjecutaBDEscalar(sql) 'Devuelve el id
        Catch ex As Exception
            Return 0 'NO ES NECESARIO DEVOLVER EL ERROR 
        End Try
    End Function

    ''' <summary>
    ''' Returns the newest match (highest ID) for a filter appended verbatim after the table name,
    ''' so the filter must carry the WHERE keyword itself; on any exception the empty Catch lets the
    ''' function end and return Nothing.
    ''' </summary>
    Public Shared Function FindPersona(ByVal where As String) As Personas

        ' In VB, comparing Nothing to "" is True, so a null filter also stops here instead of
        ' querying the whole table.
        If where = "" Then Return Nothing

        Dim sql As String
        Dim dt As New DataTable

        Try
            ' With where = "WHERE ContactoID=5" this becomes SELECT TOP 1 * FROM PERSONAS WHERE
            ' ContactoID=5 ORDER BY ID DESC.
            sql = "SELECT TOP 1 * FROM PERSONAS " & where & " ORDER BY ID DESC"
            dt = ObtenerDatos(sql)

            If IsNothing(dt) Then
                Return Nothing
            End If

            If dt.Rows.Count > 0 Then
                Dim persona As New Personas
                ' Each column is read through NoNulos, NoNulosN or NoNulosBool according to its
                ' type. The names must match the table exactly, because indexing a DataRow by a
                ' missing column throws and the function then returns Nothing.
                With persona
                    .ID = NoNulosN(dt.Rows(0)("ID"))
                    .ContactoID = NoNulosN(dt.Rows(0)("ContactoID"))
                    .ContactoTipo = NoNulos(dt.Rows(0)("ContactoTipo"))
                    .Cargo = NoNulos(dt.Rows(0)("Cargo"))
                    .Nombre = NoNulos(dt.Rows(0)("Nombre"))
                    .Tratamiento = NoNulos(dt.Rows(0)("Tratamiento"))
                    .NombreP = NoNulos(dt.Rows(0)("NombreP"))
                    .Email = NoNulos(dt.Rows(0)("Email"))
                    .D1 = NoNulos(dt.Rows(0)("D1"))
                    .D2 = NoNulos(dt.Rows(0)("D2"))
                    .D3 = NoNulos(dt.Rows(0)("D3"))
                    .D4 = NoNulos(dt.Rows(0)("D4"))
                    .D5 = NoNulos(dt.Rows(0)("D5"))
                    .Telefono1 = NoNulos(dt.Rows(0)("Telefono1"))
                    .Extension = NoNulos(dt.Rows(0)("Extension"))
                    .Telefono2 = NoNulos(dt.Rows(0)("Telefono2"))
                    .Movil = NoNulos(dt.Rows(0)("Movil"))
                    .Fax = NoNulos(dt.Rows(0)("Fax"))
                    .NIF = NoNulos(dt.Rows(0)("NIF"))
                    .Robinson = NoNulosBool(dt.Rows(0)("Robinson"))
                    .Emails = NoNulosBool(dt.Rows(0)("Emails"))
                    .SMSs = NoNulosBool(dt.Rows(0)("SMSs"))
                    .Faxes = NoNulosBool(dt.Rows(0)("Faxes"))
                    .LOPD = NoNulosBool(dt.Rows(0)("LOPD"))
                    .AfiliacionSS = NoNulos(dt.Rows(0)("AfiliacionSS"))
                    .GrupoCotizacion = NoNulos(dt.Rows(0)("GrupoCotizacion"))
                    .CampoLibre = NoNulos(dt.Rows(0)("CampoLibre"))
                    .SEXO = NoNulos(dt.Rows(0)("SEXO"))
                    .DISCAPACIDAD = NoNulos(dt.Rows(0)("DISCAPACIDAD"))
                End With
                Return persona
            Else
                Return Nothing
            End If


        Catch ex As Exception

        Finally
            ' Runs on every path, including after a successful return; the returned persona keeps
            ' its data because every field was already assigned from the row.
            If Not IsNothing(dt) Then dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Logical delete: the row stays in the table with DELETED=1, the server time and vvvUsu
    ''' recorded, which is why the grid listing filters on ISNULL(DELETED,0)=0. A result of -1
    ''' separates an exception from an ID that matched no row.
    ''' </summary>
    Public Shared Function Delete(ByVal personaId As Long) As Integer

        Try

            ' {1} appears before {0} in the text, but String.Format matches by index, so personaId
            ' fills the ID and the quoted user fills DELETED_USER.
            Dim sql As String = String.Format("UPDATE PERSONAS SET DELETED=1,DELETED_DATE=GETDATE(),DELETED_USER='{1}' WHERE ID={0}", personaId, SqlTexto(vvvUsu))
            Return EjecutaBD(sql, False) 'Devuelve el numero de registros afectados

        Catch ex As Exception
            Return -1 'NO ES NECESARIO DEVOLVER EL ERROR 
        End Try

    End Function

    ''' <summary>
    ''' Overwrites every listed column of the row whose ID is persona.ID, so an unset field is
    ''' written as null rather than left unchanged; a partial change needs the full record loaded
    ''' first, e.g. via FindPersona.
    ''' </summary>
    Public Shared Function Update(ByVal persona As Personas) As Integer

        Try

            Dim sql As String = "UPDATE PERSONAS SET "

            ' Indexes are not in text order: {23} is persona.ID for the WHERE clause and is the
            ' 24th argument, between LOPD {22} and AfiliacionSS {24}. Any added column must keep
            ' argument order aligned with its placeholder number.
            sql &= String.Format(" [ContactoID]={0}
      ,[ContactoTipo]='{1}'
      ,[Cargo]={2}
      ,[Nombre]={3}
      ,[Tratamiento]={4}
      ,[NombreP]={5}
      ,[Email]={6}
      ,[D1]={7}
      ,[D2]={8}
      ,[D3]={9}
      ,[D4]={10}
      ,[D5]={11}
      ,[Telefono1]={12}
      ,[Extension]={13}
      ,[Telefono2]={14}
      ,[Movil]={15}
      ,[Fax]={16}
      ,[NIF]={17}
      ,[Robinson]={18}
      ,[Emails]={19}
      ,[SMSs]={20}
      ,[Faxes]={21}
      ,[LOPD]={22}
      ,[AfiliacionSS]={24}
      ,[GrupoCotizacion]={25}
      ,[CampoLibre]={26}
      ,[SEXO]={27}
      ,[DISCAPACIDAD]={28}
    WHERE ID={23}",
      persona.ContactoID,
      SqlTexto(persona.ContactoTipo),
      IIf(IsNothing(persona.Cargo), "null", "'" & SqlTexto(persona.Cargo) & "'"),
      IIf(IsNothing(persona.Nombre), "null", "'" & SqlTexto(persona.Nombre) & "'"),
      IIf(IsNothing(persona.Tratamiento), "null", "'" & SqlTexto(persona.Tratamiento) & "'"),
      IIf(IsNothing(persona.NombreP), "null", "'" & SqlTexto(persona.NombreP) & "'"),
      IIf(IsNothing(persona.Email), "null", "'" & SqlTexto(persona.Email) & "'"),
      IIf(IsNothing(persona.D1), "null", "'" & SqlTexto(persona.D1) & "'"),
      IIf(IsNothing(persona.D2), "null", "'" & SqlTexto(persona.D2) & "'"),
      IIf(IsNothing(persona.D3), "null", "'" & SqlTexto(persona.D3) & "'"),
      IIf(IsNothing(persona.D4), "null", "'" & SqlTexto(persona.D4) & "'"),
      IIf(IsNothing(persona.D5), "null", "'" & SqlTexto(persona.D5) & "'"),
      IIf(IsNothing(persona.Telefono1), "null", "'" & SqlTexto(persona.Telefono1) & "'"),
      IIf(IsNothing(persona.Extension), "null", "'" & SqlTexto(persona.Extension) & "'"),
      IIf(IsNothing(persona.Telefono2), "null", "'" & SqlTexto(persona.Telefono2) & "'"),
      IIf(IsNothing(persona.Movil), "null", "'" & SqlTexto(persona.Movil) & "'"),
      IIf(IsNothing(persona.Fax), "null", "'" & SqlTexto(persona.Fax) & "'"),
      IIf(IsNothing(persona.NIF), "null", "'" & SqlTexto(persona.NIF) & "'"),
      IIf(IsNothing(persona.Robinson), "null", Convert.ToInt32(persona.Robinson).ToString()),
      IIf(IsNothing(persona.Emails), "null", Convert.ToInt32(persona.Emails).ToString()),
      IIf(IsNothing(persona.SMSs), "null", Convert.ToInt32(persona.SMSs).ToString()),
      IIf(IsNothing(persona.Faxes), "null", Convert.ToInt32(persona.Faxes).ToString()),
      IIf(IsNothing(persona.LOPD), "null", Convert.ToInt32(persona.LOPD).ToString()),
      persona.ID,
      IIf(IsNothing(persona.AfiliacionSS), "null", "'" & SqlTexto(persona.AfiliacionSS) & "'"),
              IIf(IsNothing(persona.GrupoCotizacion), "null", "'" & SqlTexto(persona.GrupoCotizacion) & "'"),
              IIf(IsNothing(persona.CampoLibre), "null", "'" & SqlTexto(persona.CampoLibre) & "'"),
              IIf(IsNothing(persona.SEXO), "null", "'" & SqlTexto(persona.SEXO) & "'"),
              IIf(IsNothing(persona.DISCAPACIDAD), "null", "'" & SqlTexto(persona.DISCAPACIDAD) & "'")
                     )

            Return EjecutaBD(sql, False) 'Devuelve el numero de registros afectados

        Catch ex As Exception
            Return -1 'NO ES NECESARIO DEVOLVER EL ERROR 
        End Try

    End Function

    ''' <summary>
    ''' Lists the non-deleted persons of one contact whose Cargo code begins with 'T', sorted by
    ''' name. TIPO comes from the matching CARGOS description and is null when no code matches,
    ''' because of the LEFT JOIN.
    ''' </summary>
    Public Shared Sub GetPersonasByContactoTipoAndContactoID(ByRef grid As DataGridView, contactotipo As String, contactoid As Long)

        ' A blank type or a zero id leaves the grid untouched, so it keeps whatever it showed
        ' before.
        If NoNulos(contactotipo) = "" Then Exit Sub
        If NoNulosN(contactoid) = 0 Then Exit Sub

        ' Display labels for D1 to D5; each label present renames one CAMPOn alias below, and
        ' missing entries leave the remaining aliases as CAMPOn.
        Dim camposLib() As String = NorviNor.CRM.BC.Base.GetLitPersonas() 'PARAMETRIZABLE

        Dim query As String

        ' Edad uses DATEDIFF(year), which counts calendar-year boundaries, so someone born in
        ' December shows 1 in the following January.
        query = String.Format("SELECT P.ID,CG.DESCRIPCION AS [TIPO],Faxes as [Activo]
    ,NIF AS [NIF],NOMBRE,TELEFONO1 AS [TELÉFONO], MOVIL AS [MÓVIL]
    ,EMAIL,NACIMIENTO AS [F NACIMIENTO], DATEDIFF(year, NACIMIENTO, GETDATE()) AS Edad,SEXO AS [Sexo],DISCAPACIDAD as [Discap.],[AfiliacionSS] as [Afiliación SS],[GrupoCotizacion] AS [Grupo Cotización]
    ,[D1] AS [CAMPO1]
    ,[D2] AS [CAMPO2]
    ,[D3] AS [CAMPO3]
    ,[D4] AS [CAMPO4]
    ,[D5] AS [CAMPO5]
    ,CAMPOLIBRE
  FROM [PERSONAS] P LEFT JOIN CARGOS CG ON P.CARGO=CG.CODIGO WHERE ISNULL(DELETED,0)=0 AND CONTACTOTIPO='{0}' AND CONTACTOID={1} AND  SUBSTRING(CARGO,1,1)='T' ORDER BY NOMBRE", SqlTexto(contactotipo), contactoid)

        ' Replace works on the whole query text, so each CAMPOn token must appear only as its
        ' alias; CAMPOLIBRE is not affected because it has no digit. A label lands inside the
        ' brackets, e.g. a label Talla turns [CAMPO2] into [Talla].
        If Not IsNothing(camposLib) Then
            If camposLib.Length > 0 Then query = query.Replace("CAMPO1", camposLib(0))
            If camposLib.Length > 1 Then query = query.Replace("CAMPO2", camposLib(1))
            If camposLib.Length > 2 Then query = query.Replace("CAMPO3", camposLib(2))
            If camposLib.Length > 3 Then query = query.Replace("CAMPO4", camposLib(3))
            If camposLib.Length > 4 Then query = query.Replace("CAMPO5", camposLib(4))
        End If

        ' The grid builds its columns from the returned table, which is why the formatting below
        ' can address them by their SQL aliases.
        grid.DataSource = ObtenerDatos(query)

        ' Formatting runs only when rows came back. The lookups are by alias name, so renaming an
        ' alias in the query without updating them leaves Columns(name) returning Nothing.
        If grid.Rows.Count > 0 Then
            grid.Columns("ID").Visible = False
            ' Shows only the date part of NACIMIENTO, day first.
            grid.Columns("F NACIMIENTO").DefaultCellStyle.Format = "dd/MM/yyyy"
            grid.Columns("Sexo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grid.Columns("Discap.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If


    End Sub


End Class
