' Plain data classes made only of auto-implemented properties, with no methods, checks or shared
' state; callers set and read every value, and members marked with ? may hold Nothing while the
' others start at their type default.
Namespace Model
''' <summary>
''' A new instance starts with ID at 0, with IdAccion, Enviado and DestinatarioID at Nothing, and
''' with every String at Nothing rather than an empty string.
''' </summary>
Public Class SMS
    Public Property ID As Integer
    Public Property IdAccion As Integer?
    Public Property Campana As String
    Public Property Lista As String
    Public Property Operador As String
    Public Property Enviado As Date?
    Public Property Destinatario As String
    Public Property Telefono As String
    Public Property Texto As String
    Public Property DestinatarioID As Integer?
    Public Property DestinatarioT As String
End Class
Public Class SMSConfigWS
    Public Property ID As Integer
    Public Property Codigo As String
    ''' <summary>
    ''' Boolean? gives three states (True, False or Nothing), so a test such as If Activo Then
    ''' treats Nothing like False.
    ''' </summary>
    Public Property Activo As Boolean?
    Public Property Proveedor As String
    Public Property Servidor As String
    Public Property Usuario As String
    Public Property PWD As String
    Public Property Licencia As String
    Public Property Remitente As String
    Public Property ZonaHoraria As String
    ''' <summary>
    ''' Nothing here means no number was set, which differs from a limit of 0.
    ''' </summary>
    Public Property LimiteCaracteres As Integer?
    Public Property EnviarVerbo As String
    Public Property Enviar As String
    Public Property RecibirVerbo As String
    Public Property Recibir As String
    Public Property ConsultarVerbo As String
    Public Property ConsultarSaldo As String
    Public Property Token As String
    Public Property REDUCE_LINKS As String
    Public Property IS_UNICODE As String
    Public Property REPORT_TYPE As String
    Public Property REPORT_EMAIL As String
    Public Property REPORT_URL As String
    Public Property CERT_CIF As String
    Public Property CERT_NOMBRE As String
    Public Property CERT_TELEFONO As String
    Public Property CERT_TIPO_CONTRATO As String
    Public Property CERT_VPD As String
    Public Property CERT_VPH As String
    Public Property CERT_VPM As String
End Class
Public Class SPS
    Public Property ID As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    ''' <summary>
    ''' Orden is a String, so ordering by it is textual: "10" sorts before "9".
    ''' </summary>
    Public Property Orden As String
End Class
Public Class stocks
    Public Property codigo As String
    ''' <summary>
    ''' Single keeps about seven significant digits, and Nothing stays distinct from a stock of 0.
    ''' </summary>
    Public Property stock As Single?
End Class
Public Class sysCaptions
    Public Property frm As String
    Public Property TC As String
    Public Property NC As String
    ''' <summary>
    ''' IC is a non-nullable Short, limited to -32768 through 32767, and it defaults to 0.
    ''' </summary>
    Public Property IC As Short
    Public Property TI As String
    Public Property Texto As String
End Class
Public Class sysdiagrams
    Public Property name As String
    Public Property principal_id As Integer
    Public Property diagram_id As Integer
    Public Property version As Integer?
    ''' <summary>
    ''' Assigning this array copies only the reference, so two instances can share and change the
    ''' same bytes.
    ''' </summary>
    Public Property definition As Byte()
End Class
Public Class sysMsg
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Idioma As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
Public Class sysTab
    Public Property Id As Integer
    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property Orden As String
End Class
End Namespace
