' Two flat shapes for contact listings. DTOContactoTelefono carries a single phone string per
' contact, while DTOContactoTelefonosEmail carries phone, mobile and email side by side, and
' neither class inherits from the other.
Namespace DTO
Public Class DTOContactoTelefono
    Public ContactoTipo As String
    Public ContactoID As Int64
    Public ContactoTipoTexto As String
    Public ContactoNombre As String
    Public ContactoTelefono As String

End Class

Public Class DTOContactoTelefonosEmail
    Public Tipo As String
    Public ID As Int64
    Public TipoTexto As String
    Public Nombre As String
    Public ContactoAlias As String
    Public Telefono1 As String
    Public Movil As String
    Public EMail As String
    Public Cif As String
    Public Tratamiento As String
    Public NombrePropio As String
End Class
End Namespace
