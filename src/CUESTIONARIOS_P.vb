' Holds one questionnaire's identifier, code, description and order as plain settable values.
Namespace Model
Public Class CUESTIONARIOS_P
    Public Property CUESTIONARIO_P_ID As Integer
    Public Property CODIGO As String
    Public Property DESCRIPCION As String
    Public Property ORDEN As String
End Class
End Namespace
