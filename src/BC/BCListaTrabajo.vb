' Business layer for work lists, mostly thin pass-throughs to DAOListasTrabajo that normalise
' paging arguments, plus helpers that build small SQL statements and fill page-number combo boxes.
' The paging functions raise the page number to at least 1. They turn an unparsable or zero page
' size into 9999999999, so a single page holds every row. SetPagesNumberInCombo applies the same
' page-size rule to a row count to list the available pages.
Imports NorviNor.CRM.DTO
Imports NorviNor.CRM.DAO

Namespace BC
Public Class BCListaTrabajo
    ''' <summary>
    ''' A pgNo of 0 or less becomes 1. RowsByPage arrives as text; when parsing fails, TryParse
    ''' leaves RowsPage at 0, which the next line treats as no limit. The two Redux variants below
    ''' use the same rules.
    ''' </summary>
    Public Shared Function Lista_GetByCampanaPager(vCa As String, vO As String, vL As String, pgNo As Long, RowsByPage As String, Optional soloRobinson As Boolean = False) As DataTable
        Dim RowsPage As Long

        If pgNo <= 0 Then pgNo = 1
        Long.TryParse(RowsByPage, RowsPage)
        If RowsPage = 0 Then RowsPage = 9999999999

        Return DAOListasTrabajo.Lista_GetByCampanaPager(vCa, vO, vL, pgNo, RowsPage, soloRobinson)
    End Function
    Public Shared Function Lista_GetByCampanaPagerRedux(vCa As String, vO As String, vL As String, pgNo As Long, RowsByPage As String, pendientes As Boolean) As DataTable
        Dim RowsPage As Long

        If pgNo <= 0 Then pgNo = 1
        Long.TryParse(RowsByPage, RowsPage)
        If RowsPage = 0 Then RowsPage = 9999999999

        Return DAOListasTrabajo.Lista_GetByCampanaPagerRedux(vCa, vO, vL, pgNo, RowsPage, pendientes)
    End Function
    Public Shared Function Lista_GetByCampanaPagerReduxQualify(vCa As String, vO As String, vL As String, pgNo As Long, RowsByPage As String, pendientes As Boolean, idlista As Long) As DataTable
        Dim RowsPage As Long

        If pgNo <= 0 Then pgNo = 1
        Long.TryParse(RowsByPage, RowsPage)
        If RowsPage = 0 Then RowsPage = 9999999999

        Return DAOListasTrabajo.Lista_GetByCampanaPagerReduxQualify(vCa, vO, vL, pgNo, RowsPage, pendientes, idlista)
    End Function
    Public Shared Function Lista_GetRowsCountByCampana(vCa As String, vO As String, vL As String, Optional soloRobinson As Boolean = False) As Long
        Return DAOListasTrabajo.Lista_GetRowsCountByCampana(vCa, vO, vL, soloRobinson)
    End Function
    Public Shared Function Lista_NewContact(Campana As String, Lista As String, Operador As String, Contacto As String) As Long
        Return DAOListasTrabajo.Lista_NewContact(Campana, Lista, Operador, Contacto)
    End Function
    ''' <summary>
    ''' Counts rows of the campaign and list whose Contactado is 1, treating null as 0. Single
    ''' quotes in the inputs are doubled so they stay inside the SQL string literals.
    ''' </summary>
    Public Shared Function Lista_GetContactadoCount(campana As String, lista As String) As Long
        Dim sql As String = String.Format("select count(*) as n from ListaTrabajo where campana='{0}' and Lista='{1}' and isnull(Contactado,0)=1", Replace(campana, "'", "''"), Replace(lista, "'", "''"))
        Return DAOListasTrabajo.Lista_GetRowsCountBySQL(sql)
    End Function
    ''' <summary>
    ''' Profiles other than operator always see the attempts column. Operators see it unless
    ''' "col-int-lt" appears in vvvHideOpc.
    ''' </summary>
    Public Shared Function VisibleIntentos() As Boolean
        If vvvUsuPerfil <> vvvPerfilOperador Then Return True

        If vvvHideOpc.Contains("col-int-lt") Then Return False

        Return True
    End Function
    Public Shared Function Lista_GetRowsCountBySQL(sql As String) As Long
        Return DAOListasTrabajo.Lista_GetRowsCountBySQL(sql)
    End Function
    ''' <summary>
    ''' Returns the total row count and rebuilds cboPages with entries "1" up to the page count,
    ''' then selects the first. Example: 250 rows at 100 per page gives Ceiling(2.5) = 3 pages. With
    ''' 80 rows the result stays at 1 page, because pages is computed only when rows exceed the page
    ''' size.
    ''' </summary>
    Public Shared Function SetPagesNumberInCombo(ByRef cborowspage As ComboBox, ByRef cboPages As ComboBox, vCa As String, vO As String, vL As String, Optional soloRobinson As Boolean = False) As Long
        Dim RowsPage As Long
        Dim pages As Long
        Dim rows As Long

        Long.TryParse(cborowspage.Text, RowsPage)
        If RowsPage = 0 Then RowsPage = 9999999999

        rows = Lista_GetRowsCountByCampana(vCa, vO, vL, soloRobinson)
        If IsNothing(rows) Then rows = 0
        If rows > RowsPage Then
            pages = CLng(Math.Ceiling(rows / RowsPage))
        End If
        If pages = 0 Then pages = 1
        cboPages.Items.Clear()
        For i As Long = 1 To pages
            cboPages.Items.Add(i.ToString)
        Next
        cboPages.SelectedIndex = 0
        Return rows
    End Function
    ''' <summary>
    ''' Uses the same page-list logic as the overload above, but the row count comes from running
    ''' the given count query.
    ''' </summary>
    Public Shared Function SetPagesNumberInCombo(ByRef cborowspage As ComboBox, ByRef cboPages As ComboBox, sql As String) As Long
        Dim RowsPage As Long
        Dim pages As Long
        Dim rows As Long

        Long.TryParse(cborowspage.Text, RowsPage)
        If RowsPage = 0 Then RowsPage = 9999999999

        rows = Lista_GetRowsCountBySQL(sql)
        If IsNothing(rows) Then rows = 0
        If rows > RowsPage Then
            pages = CLng(Math.Ceiling(rows / RowsPage))
        End If
        If pages = 0 Then pages = 1
        cboPages.Items.Clear()
        For i As Long = 1 To pages
            cboPages.Items.Add(i.ToString)
        Next
        cboPages.SelectedIndex = 0
        Return rows
    End Function
    Public Shared Function Lista_GetCandidatos(sql As String) As DataTable
        Return DAOListasTrabajo.Lista_GetCandidatos(sql)
    End Function
    ''' <summary>
    ''' Removes entries of the campaign and list that have no contact, meaning a null or zero
    ''' contactoid. Quotes are doubled as in the count query.
    ''' </summary>
    Public Shared Sub Lista_DeleteWithoutContactoID(_campana As String, _lista As String)
        Dim sql As String
        sql = String.Format("delete listatrabajo where isnull(contactoid,0)=0 and campana='{0}' and lista='{1}' ", Replace(_campana, "'", "''"), Replace(_lista, "'", "''"))

        EjecutaBD(sql, False)
    End Sub
    ''' <summary>
    ''' Only contact types "C", "P" and "T" are passed on; any other value is ignored without error.
    ''' </summary>
    Public Shared Sub UpdateContactByIdLista(ContactoTipo As String, ContactoID As Long, IDLista As Long)
        If ContactoTipo = "C" Or ContactoTipo = "P" Or ContactoTipo = "T" Then
            DAOListasTrabajo.UpdateContactByIdLista(ContactoTipo, ContactoID, IDLista)
        End If
    End Sub
    ''' <summary>
    ''' IDs of zero or less are ignored.
    ''' </summary>
    Public Shared Sub UpdateRobinsonInListaByIdLista(IDLista As Long)
        If IDLista > 0 Then
            DAOListasTrabajo.UpdateRobinsonInListaByIdLista(IDLista)
        End If
    End Sub
End Class
End Namespace
