Namespace DAO
    ''' <summary>List types (table ListasT).</summary>
    Public Class DAOListasT
        ''' <summary>
        ''' Sets Orden, passed as text, on the list type with that code. The result is SqlEjecuta's
        ''' row count.
        ''' </summary>
        Public Shared Function UpdateOrden(codigo As String, orden As String) As Long
            Return SqlEjecuta("UPDATE ListasT SET Orden=@o WHERE Codigo=@c", Prm("@o", orden), Prm("@c", codigo))
        End Function
    End Class
End Namespace
