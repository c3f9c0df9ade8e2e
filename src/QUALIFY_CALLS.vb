' Plain data record tying a list ID and name to a campaign, with thirteen nullable Short values H9
' through H21 plus two text fields.
Imports System

Namespace Model
Public Class QUALIFY_CALLS
    Public Property QUALIFY_ID As Integer
    Public Property IDLISTA As Integer
    Public Property CAMPANA As String
    Public Property LISTA As String
    ''' <summary>
    ''' Each H field is Nullable(Of Short), so an unset slot stays Nothing and differs from zero,
    ''' and values are limited to the Short range of -32768 to 32767.
    ''' </summary>
    Public Property H9 As Nullable(Of Short)
    Public Property H10 As Nullable(Of Short)
    Public Property H11 As Nullable(Of Short)
    Public Property H12 As Nullable(Of Short)
    Public Property H13 As Nullable(Of Short)
    Public Property H14 As Nullable(Of Short)
    Public Property H15 As Nullable(Of Short)
    Public Property H16 As Nullable(Of Short)
    Public Property H17 As Nullable(Of Short)
    Public Property H18 As Nullable(Of Short)
    Public Property H19 As Nullable(Of Short)
    Public Property H20 As Nullable(Of Short)
    Public Property H21 As Nullable(Of Short)
    Public Property LLAMADAS As String
    Public Property RESULTADOS As String

End Class
End Namespace
