' Hands a CuestionariosC record to the DAO insert, returning its result.
Namespace BC

Public Class BCCuestionariosC

    Public Shared Function Insert(ByVal cuestionarioc As CuestionariosC) As String
        Insert = DAO.DAOCuestionariosC.Insert(cuestionarioc)
    End Function

End Class

End Namespace
