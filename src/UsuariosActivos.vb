''' <summary>
''' Holds twelve non-nullable Integer counts with no logic, so any count never assigned reads as
''' zero; unlike the other classes here, it sits outside the Model namespace.
''' </summary>
Public Class UsuariosActivos
    Public Property Empresas As Integer
    Public Property Supervisores As Integer
    Public Property Posiciones As Integer
    Public Property Recepcion As Integer
    Public Property DirComercial As Integer
    Public Property DirTecnico As Integer
    Public Property Comerciales As Integer
    Public Property Tecnicos As Integer
    Public Property AdministrativosFacturacion As Integer
    Public Property AdministrativosTecnicos As Integer
    Public Property PredictivaAdmin As Integer
    Public Property PredictivaAgente As Integer
End Class
