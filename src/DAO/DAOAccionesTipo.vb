' GetByCodigo ignores its argument and returns Nothing for every code.
Namespace DAO
Public Class DAOAccionesTipo

    Public Shared Function GetByCodigo(ByVal codigo) As Model.AccionesTipo
        Return Nothing

    End Function

End Class
End Namespace
