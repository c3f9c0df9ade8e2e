Imports System.Data.SqlClient
' Parameterised reads and writes (@p0, @p1, ...) for the card's data: new SQL takes its values as parameters.
Friend Module modFichaDatos
    Friend Function TablaP(sql As String, ParamArray valores() As Object) As DataTable
        Using cn As New SqlConnection(strConexion)
            Dim dt As New DataTable
            Call New SqlDataAdapter(ComandoP(cn, sql, valores)).Fill(dt)
            Return dt
        End Using
    End Function

    Friend Function EjecutaP(sql As String, ParamArray valores() As Object) As Object
        Using cn As New SqlConnection(strConexion)
            cn.Open()
            Return ComandoP(cn, sql, valores).ExecuteScalar()
        End Using
    End Function

    ' Questionnaire headers (CuestionariosC) of a contact, of one questionnaire ("" any), whose locator starts with the text given.
    Friend Function CuestionariosC(id As Long, tipo As String, cuestionario As String, localizador As String) As DataTable
        Return TablaP("SELECT c.ID, c.Localizador, c.Cuestionario AS [Código], q.Descripcion AS [Cuestionario], c.Creacion, c.Situacion, c.FecSituacion AS [F Situación], c.Importe, c.Archivo " &
            "FROM CuestionariosC c LEFT JOIN Cuestionarios q ON q.Codigo=c.Cuestionario WHERE c.ContactoID=@p0 AND c.ContactoTipo=@p1 AND (@p2='' OR c.Cuestionario=@p2) AND ISNULL(c.Localizador,'') LIKE @p3 ORDER BY c.ID DESC",
            id, tipo, NoNulos(cuestionario), NoNulos(localizador) & "%")
    End Function

    ' Documents linked to a contact (GDEnlaces), newest first.
    Friend Function EnlacesGD(id As Long, tipo As String) As DataTable
        Return TablaP("SELECT ID, Fecha, Tipo, Contenido, Version, Archivo FROM GDEnlaces WHERE ContactoID=@p0 AND ContactoTipo=@p1 ORDER BY Fecha DESC", id, tipo)
    End Function

    Private Function ComandoP(cn As SqlConnection, sql As String, valores() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, cn)
        For i As Integer = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
        Next
        Return cmd
    End Function
End Module
