Imports NorviNor.CRM.BC
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.Common
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmImportar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the people of one imported row from the mapping table rcP, then inserts each one or
    ''' updates a match when chkActualizar is checked. Mapping rows are grouped by the suffix of
    ''' their Tipo, with one person per suffix. l is the index of the source row in Grid.
    ''' </summary>
    Private Sub ProcesaPersonas(ByVal contactoTipo As String, ByVal contactoId As Long, ByVal l As Long)
        Dim tipos(1) As String
        Dim i As Long = 1
        Dim tipo As String
        Dim p As String

        ' Nothing is written unless both a contact id and a contact type are given. The parameters
        ' are only checked here; the records below take their contact from vContactoTipo and
        ' vContactoID.
        If contactoId = 0 Or contactoTipo = "" Then
            Exit Sub
        End If

        ' Without a loaded mapping table there are no person columns to read.
        If IsNothing(rcP) Then
            Exit Sub
        End If

        ' Collects each distinct person suffix once. The suffix is Tipo without its first
        ' character, and a one-character Tipo counts as "1". For example, Tipo values P, P2, P2
        ' and P3 give 1, 2 and 3.
        For z = 0 To rcP.Rows.Count - 1
            tipo = NoNulos(rcP.Rows(z).Item("Tipo"))
            If tipo.Length = 1 Then
                p = "1"
            Else
                p = tipo.Substring(1)
            End If
            If Not HayEnArray(tipos, p) Then
                ' The array starts with two slots and grows by one only when the counter passes
                ' its length. The third distinct suffix has i at 3 against a length of 2, so ReDim
                ' Preserve tipos(2) runs and keeps the first two values.
                If i > tipos.Length Then ReDim Preserve tipos(i - 1)
                tipos.SetValue(p, i - 1)
                i += 1
            End If
        Next

        If tipos.Length > 0 Then

            For i2 As Long = 0 To tipos.Length - 1
                ' Unused slots stay Nothing, and VB compares Nothing as equal to "". With a single
                ' suffix, the second slot is therefore skipped here.
                If Not IsNothing(tipos) And tipos(i2) <> "" Then
                    ' Each suffix gets a fresh Personas, so fields without a mapping keep the
                    ' defaults of a new object.
                    Dim eP As Personas = New Personas

                    eP.ContactoTipo = vContactoTipo
                    eP.ContactoID = vContactoID
                    vCamposWhere = ""

                    ' Only this person's mapping rows are applied: suffix 2 takes the rows whose
                    ' Tipo is exactly P2. Each row's Destino chooses the field that receives the
                    ' value GetStringValueP or GetBoolValueP reads for source row l and mapping
                    ' row j.
                    For j = 0 To rcP.Rows.Count - 1

                        If NoNulos(rcP.Rows(j).Item("Tipo")) = "P" & tipos(i2) Then
                            ' Destino is upper-cased, so Nombre, NOMBRE and nombre all map to the
                            ' same field.
                            Select Case NoNulos(rcP.Rows(j).Item("Destino")).ToUpper

                                Case "CARGO" : eP.Cargo = GetStringValueP(l, j)
                                Case "NOMBRE" : eP.Nombre = GetStringValueP(l, j)
                                Case "TRATAMIENTO" : eP.Tratamiento = GetStringValueP(l, j)
                                Case "NOMBREP" : eP.NombreP = GetStringValueP(l, j)
                                Case "EMAIL" : eP.Email = GetStringValueP(l, j)
                                Case "D1" : eP.D1 = GetStringValueP(l, j)
                                Case "D2" : eP.D2 = GetStringValueP(l, j)
                                Case "D3" : eP.D3 = GetStringValueP(l, j)
                                Case "D4" : eP.D4 = GetStringValueP(l, j)
                                Case "D5" : eP.D5 = GetStringValueP(l, j)
                                Case "TELEFONO1" : eP.Telefono1 = GetStringValueP(l, j)
                                Case "EXTENSION" : eP.Extension = GetStringValueP(l, j)
                                Case "TELEFONO2" : eP.Telefono2 = GetStringValueP(l, j)
                                Case "MOVIL" : eP.Movil = GetStringValueP(l, j)
                                Case "FAX" : eP.Fax = GetStringValueP(l, j)
                                Case "NIF" : eP.NIF = GetStringValueP(l, j)
                                ' These five destinations are read as booleans; all the others are
                                ' read as text.
                                Case "ROBINSON" : eP.Robinson = GetBoolValueP(l, j)
                                Case "EMAILS" : eP.Emails = GetBoolValueP(l, j)
                                Case "SMSS" : eP.SMSs = GetBoolValueP(l, j)
                                Case "FAXES" : eP.Faxes = GetBoolValueP(l, j)
                                Case "LOPD" : eP.LOPD = GetBoolValueP(l, j)

                                Case "SEXO" : eP.SEXO = GetStringValueP(l, j)
                                Case "DISCAPACIDAD" : eP.DISCAPACIDAD = GetStringValueP(l, j)

                                Case "AFILIACIONSS" : eP.AfiliacionSS = GetStringValueP(l, j)
                                Case "GRUPOCOTIZACION" : eP.GrupoCotizacion = GetStringValueP(l, j)


                                ' Any destination not listed above is dropped without error.
                                Case Else
                            End Select
                        End If

                    Next

                    ' vSqExisteP is a query template for finding an existing person. An empty
                    ' template skips the search, so eP2 stays Nothing and the person is always
                    ' inserted.
                    Dim cSQ As String = vSqExisteP

                    Dim eP2 As Personas = Nothing
                    If vSqExisteP.Length > 0 Then

                        ' Each filled entry k of ListaP names a source column. The text '{k}',
                        ' quotes included, is replaced by that column's value for row l as passed
                        ' through preTexto. For example, if entry 0 names EMAIL, '{0}' becomes the
                        ' row's email as preTexto renders it.
                        For k = 0 To ListaP.Items.Count - 1
                            If ListaP.Items(k) <> "" Then
                                Dim c As String = "'{" & k.ToString & "}'"
                                cSQ = cSQ.Replace(c, preTexto(NoNulos(Grid.Rows(l).DataBoundItem(ListaP.Items(k)))))
                            End If
                        Next

                        ' Limits the search to undeleted people of this same contact. Single
                        ' quotes in the type are doubled so the value stays inside its literal.
                        cSQ = cSQ & String.Format(" AND ISNULL(DELETED,0)=0 AND ContactoTipo='{0}' and ContactoID={1} ",
                                                        Replace(eP.ContactoTipo, "'", "''"), eP.ContactoID)


                        eP2 = DAOPersonas.FindPersona(cSQ)

                    End If
                    ' With no match found, the new person is inserted.
                    If IsNothing(eP2) Then
                        DAOPersonas.Insert(eP)
                    Else
                        ' A match is overwritten only when chkActualizar is checked. Otherwise the
                        ' stored person is left as it is and the imported values are discarded.
                        If chkActualizar.Checked Then
                            ' Values are copied onto the found object rather than saving eP, so
                            ' any property not assigned below keeps its stored value.
                            With eP2
                                .ContactoID = eP.ContactoID
                                .ContactoTipo = eP.ContactoTipo

                                .Cargo = eP.Cargo
                                .Nombre = eP.Nombre
                                .Tratamiento = eP.Tratamiento
                                .NombreP = eP.NombreP
                                .Email = eP.Email
                                .D1 = eP.D1
                                .D2 = eP.D2
                                .D3 = eP.D3
                                .D4 = eP.D4
                                .D5 = eP.D5
                                .Telefono1 = eP.Telefono1
                                .Extension = eP.Extension
                                .Telefono2 = eP.Telefono2
                                .Movil = eP.Movil
                                .Fax = eP.Fax
                                .NIF = eP.NIF
                                .Nacimiento = eP.Nacimiento
                                .Robinson = eP.Robinson
                                .Emails = eP.Emails
                                .SMSs = eP.SMSs
                                .Faxes = eP.Faxes
                                .LOPD = eP.LOPD
                                .CampoLibre = eP.CampoLibre
                                .GrupoCotizacion = eP.GrupoCotizacion
                                .AfiliacionSS = eP.AfiliacionSS
                                .SEXO = eP.SEXO
                                .DISCAPACIDAD = eP.DISCAPACIDAD
                            End With
                            DAOPersonas.Update(eP2)
                        End If
                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Writes questionnaire vExp for the current contact from source row l. It finds or creates a
    ''' header in CuestionariosC, then adds one answer in CuestionariosR for each answer mapping.
    ''' The mappings are the GridC rows whose Cuestionario equals vExp.
    ''' </summary>
    Private Sub ProcesaExpediente(ByRef vExp As String, ByRef l As Long, ByVal vIDLista As Long)
        Dim vIDCab As Long
        Dim cSQL, vCampos, vValores, vCampos2, vValores2, NuevaNota, edad As String
        Dim i, t, vIDLinea As Long
        Dim vNuevo As Boolean
        Dim RespuestaExp As String
        ' Each of the four check boxes carries a questionnaire code in its Tag. Any box whose Tag
        ' equals vExp has its numbered correspondence loaded before GridC is scanned.
        If chkE1.Tag = vExp Then
            CargarCorrespondenciaExpedientes(1)
        End If
        If chkE2.Tag = vExp Then
            CargarCorrespondenciaExpedientes(2)
        End If
        If chkE3.Tag = vExp Then
            CargarCorrespondenciaExpedientes(3)
        End If
        If chkE4.Tag = vExp Then
            CargarCorrespondenciaExpedientes(4)
        End If

        ' Lookup for an existing header of this contact and questionnaire. The query ends at
        ' Localizador= and is completed only when a key mapping appends its value below; it is run
        ' only in that case.
        cSQL = "Select id from CuestionariosC where ContactoID=" & fsqEntero(vContactoID)
        cSQL = cSQL & " and Cuestionario='" & Replace(vExp, "'", "''") & "' and ContactoTipo='" & Replace(vContactoTipo, "'", "''") & "' and Localizador="
        vCampos = "" : vValores = "" : vCampos2 = "" : vValores2 = "" : NuevaNota = ""
        vNuevo = False
        ' One pass over this questionnaire's mappings. Any such row marks that there is something
        ' to import. Rows of Tipo E add a header column and its value, each list joined with vCo.
        For i = 0 To GridC.RowCount - 1
            If NoNulos(GridC.Rows(i).DataBoundItem("Cuestionario")) = vExp Then
                vNuevo = True
                If NoNulos(GridC.Rows(i).DataBoundItem("Tipo")) = "E" Then
                    If vCampos <> "" Then vCampos = vCampos & vCo
                    vCampos = vCampos & NoNulos(GridC.Rows(i).DataBoundItem("Destino"))
                    If vValores <> "" Then vValores = vValores & vCo
                    ' Campo chooses how the source cell is written: N through numSql, E through
                    ' fsqEntero, and anything else as text through preTexto. Destino names the
                    ' header column and Origen the source column of Grid.
                    Select Case NoNulos(GridC.Rows(i).DataBoundItem("Campo"))
                        Case "N" : vValores = vValores & numSql(NoNulosN(Grid.Rows(l).DataBoundItem(GridC.Rows(i).DataBoundItem("Origen"))))
                        Case "E" : vValores = vValores & fsqEntero(NoNulosN(Grid.Rows(l).DataBoundItem(GridC.Rows(i).DataBoundItem("Origen"))))
                        Case Else : vValores = vValores & preTexto(NoNulos(Grid.Rows(l).DataBoundItem(GridC.Rows(i).DataBoundItem("Origen"))))
                    End Select
                End If
                ' A NoSiExiste mapping supplies the key value. The value goes into NuevaNota and
                ' completes the lookup as Localizador=value.
                If NoNulosBool(GridC.Rows(i).DataBoundItem("NoSiExiste")) Then
                    NuevaNota = NoNulos(Grid.Rows(l).DataBoundItem(GridC.Rows(i).DataBoundItem("Origen")))
                    cSQL = cSQL & preTexto(NuevaNota)
                End If
            End If
        Next

        ' With a key, the header is looked up and inserted only when none is found, so importing
        ' the same key twice reuses the first header.
        If NuevaNota <> "" Then
            vIDCab = CompruebaSIHayRegistros(cSQL)
            If vIDCab <= 0 Then
                ' Fixed columns come first and the mapped E columns follow, with values in the
                ' same order. For a mapping with Destino Edad, the statement reads INSERT INTO
                ' CuestionariosC
                ' (Cuestionario,ContactoID,ContactoTipo,Campana,Lista,Operador,Edad) VALUES (...).
                vCampos = "INSERT INTO CuestionariosC (Cuestionario,ContactoID,ContactoTipo,Campana,Lista,Operador," & vCampos
                vCampos = vCampos & ") VALUES ("
                vCampos = vCampos & preTexto(vExp) & vCo
                vCampos = vCampos & fsqEntero(vContactoID) & vCo
                vCampos = vCampos & preTexto(vContactoTipo) & vCo
                vCampos = vCampos & preTexto(cboCampana.SelectedValue) & vCo
                vCampos = vCampos & preTexto(cboLista.SelectedValue) & vCo
                vCampos = vCampos & preTexto(cboOperador.SelectedValue) & vCo
                vCampos = vCampos & vValores & ")"
                InsertaBD(vCampos)
                ' The same lookup runs again to get the id of the row just inserted.
                vIDCab = CompruebaSIHayRegistros(cSQL)
            End If
        Else
            ' Without a key, a new header is always created, through BCCuestionariosC rather than
            ' raw SQL. The mapped E values gathered above are not used in this branch.
            If vNuevo Then
                Dim ec2 As New CuestionariosC
                With ec2
                    .IdLista = vIDLista
                    .Cuestionario = vExp
                    .Creacion = Now()
                    .ContactoTipo = vContactoTipo
                    .ContactoID = vContactoID
                    .Campana = cboCampana.SelectedValue
                    .Lista = cboLista.SelectedValue
                    .Operador = cboOperador.SelectedValue
                    ' The locator is read from the questionnaire's counter before the insert;
                    ' UpdateCounter advances the counter only after it.
                    .Localizador = BCCuestionarios.GetLocatorFromCounter(vExp)
                    .Nota = String.Format("Datos importados el {0}", Now().ToString("dd/MM/yyyy HH:mm:ss"))
                End With
                vIDCab = BCCuestionariosC.Insert(ec2)
                DAOCuestionarios.UpdateCounter(vExp)
            Else
                ' With no mapping for this questionnaire, there is no header, and the check below
                ' then writes no answers.
                vIDCab = 0
            End If
        End If


        ' Answers are written only under a header id above zero. No existing answer is looked for,
        ' so each EL mapping inserts one answer even when the header was reused.
        If vIDCab > 0 Then
            vCampos2 = "" : vValores2 = ""
            For t = 0 To GridC.RowCount - 1
                If NoNulos(GridC.Rows(t).DataBoundItem("Cuestionario")) = vExp Then
                    If NoNulos(GridC.Rows(t).DataBoundItem("Tipo")) = "EL" Then
                        vValores2 = ""
                        RespuestaExp = NoNulos(GridC.Rows(t).DataBoundItem("Destino"))
                        ' Destino holds the answer's Orden within the questionnaire. The matching
                        ' line of CuestionariosLineas gives the IDLinea of the answer.
                        vIDLinea = CompruebaSIHayRegistros("select id from CuestionariosLineas where Codigo='" & Replace(vExp, "'", "''") & "' and Orden='" & Replace(RespuestaExp, "'", "''") & "'")
                        edad = NoNulos(GridC.Rows(t).DataBoundItem("Campo"))
                        ' The answer is the source cell named by Origen, always written as text.
                        vValores2 = preTexto(NoNulos(Grid.Rows(l).DataBoundItem(GridC.Rows(t).DataBoundItem("Origen"))))
                        vCampos = "INSERT INTO CuestionariosR (Cuestionario,ContactoID,ContactoTipo,IDCabecera,IDLinea,IdLista,Respuesta"
                        vCampos = vCampos & ") VALUES ("
                        vCampos = vCampos & preTexto(vExp) & vCo
                        vCampos = vCampos & fsqEntero(vContactoID) & vCo
                        vCampos = vCampos & preTexto(vContactoTipo) & vCo
                        vCampos = vCampos & fsqEntero(vIDCab) & vCo
                        vCampos = vCampos & fsqEntero(vIDLinea) & vCo
                        vCampos = vCampos & fsqEntero(vIDLista) & vCo
                        vCampos = vCampos & vValores2 & ")"
                        InsertaBD(vCampos)
                    End If
                End If
            Next
        End If

    End Sub

End Class
