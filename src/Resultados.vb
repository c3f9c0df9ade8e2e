' Describes one entry as plain auto-implemented properties that pair text fields with nullable
' Boolean flags. It carries no logic, so whatever reads these flags decides what they mean.
Namespace Model
Public Class Resultados
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Nueva As String
    Public Property Orden As String
    Public Property Formulario As String
    ''' <summary>
    ''' Each Boolean? flag has three states: True, False, or Nothing when unset. An If test
    ''' therefore needs GetValueOrDefault or an explicit comparison.
    ''' </summary>
    Public Property Venta As Boolean?
    Public Property Led As Boolean?
    Public Property SINRespuesta As Boolean?
    Public Property NOInteresa As Boolean?
    Public Property Robinson As Boolean?
    Public Property Agenda As Boolean?
    Public Property Cierra As Boolean?
    Public Property ErrorFax As Boolean?
    Public Property ErrorNumero As Boolean?
    Public Property Sr As String
    Public Property Numero As Integer?
    Public Property Informe As String
    Public Property Cuestionario As String
    Public Property CallTo As Boolean?
    Public Property Accion As String
    Public Property CONFIRMARACCION As String
    Public Property CONFIRMACION As String
    Public Property CONFIRMARACCION1 As String
End Class
End Namespace
