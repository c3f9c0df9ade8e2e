' Checks emails and phone numbers against a Robinson exclusion list and adds entries to it. Empty
' input is rejected first, and each call is then handed to DAORobinson, or to DAOContactos for the
' contact check.
Namespace BC
Public Class BCRobinson
    Public Shared Function Insert(ByVal _robinson As Robinson) As Long
        ' A Nothing record returns -1 without reaching the DAO.
        If IsNothing(_robinson) Then Return -1

        Return DAO.DAORobinson.Insert(_robinson)
    End Function
    Public Shared Function InsertIfNotExists(ByVal _robinson As Robinson) As Long
        If IsNothing(_robinson) Then Return -1

        Return DAO.DAORobinson.InsertIfNotExists(_robinson)
    End Function

    Public Shared Function IsEmailRobinson(ByVal email As String) As Boolean
        If IsNothing(email) Then Return False
        If email.Length <= 0 Then Return False
        Return DAO.DAORobinson.IsEmailRobinson(email)
    End Function
    Public Shared Function IsTelefonoRobinson(ByVal telefono As String, ByVal sector As String) As Boolean
        ' In Visual Basic, Nothing compares equal to "", so a missing number also returns False
        ' without a lookup.
        If telefono = "" Then Return False
        Return DAO.DAORobinson.IsTelefonoRobinson(telefono, sector)
    End Function

    Public Shared Function IsTelefonoRobinson(ByVal telefono As String, ByVal sector As String, ByRef l As ListaTrabajo) As Boolean
        If telefono = "" Then Return False
        ' The phone list is checked first; the work-list contact itself is checked only when the
        ' phone is not found.
        Dim r As Boolean = DAO.DAORobinson.IsTelefonoRobinson(telefono, sector)
        If r Then Return True
        Return DAO.DAOContactos.IsContactoRobinson(l)
    End Function

    Public Shared Function ValidaEmailsNoRobinson(ByVal lista As String) As String
        If IsNothing(lista) Then Return ""
        If lista = "" Then Return ""

        Dim res As String = lista
        Dim arr() As String = lista.Split(";"c)
        'si hay varios emails
        If arr.Count > 0 Then
            res = ""
            For x As Integer = 0 To arr.Count - 1
                If CompruebaEmail(arr(x)) Then
                    If Not IsEmailRobinson(arr(x)) Then
                        If res.Count > 0 Then
                            res &= ";"
                        End If
                        res &= arr(x)
                    End If
                End If
            Next
            Return res
        Else
            If CompruebaEmail(res) Then
                If Not IsEmailRobinson(res) Then
                    Return res
                End If
            End If
        End If
        Return ""
    End Function

    Public Shared Function FindToTable(ByVal telefono As String, ByVal email As String) As DataTable
        Return DAO.DAORobinson.FindToTable(telefono, email)
    End Function
End Class
End Namespace
