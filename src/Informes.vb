' Holds one report definition as plain auto-properties with no logic, so nothing here checks or
' links its fields.
Namespace Model
Public Class Informes
    Public Property Id As Integer
    Public Property Tipo As Short?
    Public Property Nombre As String
    Public Property Titulo As String
    ''' <summary>
    ''' Diario is a non-nullable Boolean, so it reads False until set.
    ''' </summary>
    Public Property Diario As Boolean
    Public Property Hora As String
    Public Property emails As String
    Public Property Campana As String
    Public Property Colaborador As String
    Public Property Lista As String
    Public Property Agrupacion As String
    Public Property Variante As Short?
    Public Property Periodo As String
    ''' <summary>
    ''' Desde and Hasta are nullable and nothing compares them, so Desde may fall after Hasta.
    ''' </summary>
    Public Property Desde As Date?
    Public Property Hasta As Date?
    Public Property Copias As Short?
End Class
End Namespace
