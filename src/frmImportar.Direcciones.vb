' Turns one row of the import grid into address records for a contact. The mapping tables rcD
' (address columns) and rcP give, per mapping row, the grid column name in "Origen".
' ProcesaDirecciones groups the rcD rows by the suffix of their TIPO code and builds one address
' per suffix from grid row l. It then inserts that address or merges it into a stored address with
' the same type and D1. GetStringValueP adds to a filter held in the shared field vCamposWhere,
' which ProcesaDirecciones resets before each address, and CompruebaValoresX rewrites the extra
' values X0 to X7 through BCImportaciones.
Imports NorviNor
Imports NorviNor.CRM.Model
Imports NorviNor.CRM.BC

Partial Public Class frmImportar
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the cell of grid row l whose column is named by the Origen field of mapping row o in
    ''' rcP; a row or mapping index past the end of its table returns Nothing instead of raising an
    ''' error.
    ''' </summary>
    Private Function GetStringValueP(ByRef l As Long, ByRef o As Long) As String
        If l > Grid.Rows.Count - 1 Then Return Nothing
        If o > rcP.Rows.Count - 1 Then Return Nothing
        Dim val As String = NoNulos(Grid.Rows(l).DataBoundItem(rcP.Rows(o).Item("Origen")))
        ' An empty cell returns "" before the filter step, so blank values never enter
        ' vCamposWhere.
        If val = "" Then Return ""
        ' When the mapping row is flagged NoSiExiste, the value is appended as
        ' Origen=preTexto(value) and joined to earlier conditions with AND, so two flagged columns
        ' A and B give "A=... AND B=...".
        If NoNulosBool(rcP.Rows(o).Item("NoSiExiste")) Then
            If vCamposWhere.Length > 0 Then vCamposWhere += " AND "
            vCamposWhere += rcP.Rows(o).Item("Origen") + "=" + preTexto(NoNulos(Grid.Rows(l).DataBoundItem(rcP.Rows(o).Item("Origen"))))
        End If
        Return NoNulos(Grid.Rows(l).DataBoundItem(rcP.Rows(o).Item("Origen")))
    End Function

    ''' <summary>
    ''' Boolean reader that works through rcD; an out-of-range row or mapping index yields False,
    ''' and otherwise the result is whatever NoNulosBool makes of the cell.
    ''' </summary>
    Private Function GetBoolValue(ByRef l As Long, ByRef o As Long) As Boolean
        If l > Grid.Rows.Count - 1 Then Return False
        If o > rcD.Rows.Count - 1 Then Return False
        Return NoNulosBool(Grid.Rows(l).DataBoundItem(rcD.Rows(o).Item("Origen")))
    End Function

    ''' <summary>
    ''' Same as GetBoolValue, but the column name comes from the rcP mapping rows.
    ''' </summary>
    Private Function GetBoolValueP(ByRef l As Long, ByRef o As Long) As Boolean
        If l > Grid.Rows.Count - 1 Then Return False
        If o > rcP.Rows.Count - 1 Then Return False
        Return NoNulosBool(Grid.Rows(l).DataBoundItem(rcP.Rows(o).Item("Origen")))
    End Function

    ''' <summary>
    ''' Each non-empty extra value is replaced by what CompruebaCampoX returns for its field name
    ''' and format; empty values are left as they are and are never sent for checking.
    ''' </summary>
    Private Sub CompruebaValoresX()
        If vValorX0 = "" Then
        Else
            vValorX0 = BCImportaciones.CompruebaCampoX("X0", vValorX0, vFmtX0)
        End If
        If vValorX1 = "" Then
        Else
            vValorX1 = BCImportaciones.CompruebaCampoX("X1", vValorX1, vFmtX1)
        End If
        If vValorX2 = "" Then
        Else
            vValorX2 = BCImportaciones.CompruebaCampoX("X2", vValorX2, vFmtX2)
        End If
        If vValorX3 = "" Then
        Else
            vValorX3 = BCImportaciones.CompruebaCampoX("X3", vValorX3, vFmtX3)
        End If
        If vValorX4 = "" Then
        Else
            vValorX4 = BCImportaciones.CompruebaCampoX("X4", vValorX4, vFmtX4)
        End If
        If vValorX5 = "" Then
        Else
            vValorX5 = BCImportaciones.CompruebaCampoX("X5", vValorX5, vFmtX5)
        End If
        If vValorX6 = "" Then
        Else
            vValorX6 = BCImportaciones.CompruebaCampoX("X6", vValorX6, vFmtX6)
        End If
        If vValorX7 = "" Then
        Else
            vValorX7 = BCImportaciones.CompruebaCampoX("X7", vValorX7, vFmtX7)
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless a nonzero contact id and a contact type are given and the address
    ''' mapping rcD is loaded.
    ''' </summary>
    Private Sub ProcesaDirecciones(contactoTipo As String, contactoId As Long, l As Long)

        If contactoId = 0 Or contactoTipo = "" Then Exit Sub
        If IsNothing(rcD) Then Return

        ' arrT starts with two empty slots, and c is the next free position, counted from one. The
        ' first two suffixes fill arrT(0) and arrT(1), and each later suffix grows the array by
        ' one, so a single suffix leaves arrT(1) as Nothing.
        Dim arrT(1) As String
        Dim c As Long = 1
        Dim val As String
        Dim strT As String
        For r As Integer = 0 To rcD.Rows.Count - 1
            val = NoNulos(rcD(r).Item("TIPO"))
            ' The suffix is the TIPO code without its first character, so "D2" gives "2"; a
            ' one-character code counts as "1".
            If val.Length = 1 Then
                strT = "1"
            Else
                strT = val.Substring(1)
            End If
            If Not HayEnArray(arrT, strT) Then
                If c > arrT.Length Then ReDim Preserve arrT(CInt(c) - 1)
                arrT(c - 1) = strT
                c += 1
            End If
        Next

        If arrT.Length > 0 Then

            For t As Long = 0 To arrT.Length - 1

                ' The address owner comes from the form fields vContactoTipo and vContactoID, not
                ' from the parameters, which only decide whether the method runs.
                Dim NewDir As New Model.Direcciones
                NewDir.ContactoTipo = vContactoTipo
                NewDir.ContactoID = vContactoID
                NewDir.Tipo = arrT(t)
                vCamposWhere = ""
                ' Skips an unfilled Nothing slot left in arrT.
                If Not IsNothing(arrT(t)) And arrT(t) <> "" Then
                    For r As Integer = 0 To rcD.Rows.Count - 1
                        ' Only mapping rows whose Tipo is "D" plus this suffix feed this address.
                        ' The Destino name, matched case-insensitively, picks the property, and
                        ' destinations not listed are ignored.
                        If NoNulos(rcD.Rows(r).Item("Tipo")) = "D" & arrT(t) Then
                            Select Case NoNulos(rcD.Rows(r).Item("Destino")).ToUpper
                                Case "NOMBRE"
                                    NewDir.Nombre = GetStringValue(l, r)
                                Case "TIPOVIA"
                                    NewDir.TipoVia = GetStringValue(l, r)
                                Case "D1"
                                    NewDir.D1 = GetStringValue(l, r)
                                Case "D2"
                                    NewDir.D2 = GetStringValue(l, r)
                                Case "D3"
                                    NewDir.D3 = GetStringValue(l, r)
                                Case "D4"
                                    NewDir.D4 = GetStringValue(l, r)
                                Case "D5"
                                    NewDir.D5 = GetStringValue(l, r)
                                Case "CP"
                                    NewDir.CP = GetStringValue(l, r)
                                Case "TELEFONO1"
                                    NewDir.Telefono1 = GetStringValue(l, r)
                                Case "TELEFONO2"
                                    NewDir.Telefono2 = GetStringValue(l, r)
                                Case "MOVIL"
                                    NewDir.Movil = GetStringValue(l, r)
                                Case "FAX"
                                    NewDir.Fax = GetStringValue(l, r)
                                Case "EMAIL"
                                    NewDir.Email = GetStringValue(l, r)
                                Case "CHECKEN"
                                    NewDir.checkEN = GetBoolValue(l, r)
                                Case "CHECKEF"
                                    NewDir.checkEF = GetBoolValue(l, r)
                                Case "CHECKCN"
                                    NewDir.checkCN = GetBoolValue(l, r)
                                Case "CHECKCF"
                                    NewDir.checkCF = GetBoolValue(l, r)
                                Case "CHECKFAC"
                                    NewDir.checkFac = GetBoolValue(l, r)
                                Case "LATITUD"
                                    NewDir.Latitud = GetStringValue(l, r)
                                Case "LONGITUD"
                                    NewDir.Longitud = GetStringValue(l, r)
                            End Select
                        End If
                    Next
                    If Not IsNothing(NewDir.ContactoID) And Not IsNothing(NewDir.ContactoTipo) Then
                        Dim direc As New Direcciones
                        ' When both a type and D1 are present, the code looks up an existing
                        ' address of the same contact, type and D1. A match is merged through
                        ' UpdateDireccion; otherwise the new address is inserted.
                        If Not IsNothing(NewDir.Tipo) And Not IsNothing(NewDir.D1) Then
                            ' Only placeholders {2} and {3} appear, so the filter holds the type
                            ' and D1 with single quotes doubled, and D1 O'Neil becomes
                            ' D1='O''Neil'; the contact id and type reach GetFirst as separate
                            ' arguments.
                            Dim strW As String = String.Format("TIPO='{2}' AND D1='{3}'", NewDir.ContactoID, NewDir.ContactoTipo, NewDir.Tipo.Replace("'", "''"), NewDir.D1.Replace("'", "''"))
                            direc = NorviNor.CRM.DAO.DAODirecciones.GetFirst(NewDir.ContactoTipo, NewDir.ContactoID, strW)
                            If IsNothing(direc) Then
                                NorviNor.CRM.DAO.DAODirecciones.Insert(NewDir)
                            Else
                                'Comparamos
                                Call BCDirecciones.UpdateDireccion(direc, NewDir)
                            End If
                        Else
                            ' Without a type or D1 there is no key to match on, so the address is
                            ' inserted with no lookup.
                            NorviNor.CRM.DAO.DAODirecciones.Insert(NewDir)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

End Class
