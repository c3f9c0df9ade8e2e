' Plain property bag for one record, with no logic; nullable members hold Nothing when unset,
' while Boolean flags default to False.
Namespace Model
Public Class tmpClte
    Public Property ID As Integer
    Public Property IDRelacion As Integer?
    Public Property Tipo As String
    Public Property CIF As String
    Public Property Nombre As String
    Public Property Apellido1 As String
    Public Property Apellido2 As String
    ''' <summary>
    ''' Brackets are needed because Alias is a Visual Basic keyword.
    ''' </summary>
    Public Property [Alias] As String
    ''' <summary>
    ''' Nacimiento and Edad are stored independently; nothing here keeps them consistent.
    ''' </summary>
    Public Property Nacimiento As DateTime?
    Public Property Edad As Int16?
    Public Property Telefono As String
    Public Property Telefono1 As String
    Public Property Relacion As String
    Public Property Direccion As String
    Public Property DireccionL1 As String
    Public Property Poblacion As String
    Public Property CP As String
    Public Property Provincia As String
    Public Property Actividad As String
    Public Property Email As String
    Public Property LOPD As Boolean
    Public Property Correspondencia As Boolean
    Public Property ENIF As Boolean
    Public Property PendienteP As Boolean
    Public Property Cliente As Boolean
    Public Property FP As String
    Public Property Nota As String
    ''' <summary>
    ''' The four CCC parts are strings, so leading zeros survive.
    ''' </summary>
    Public Property CCCEntidad As String
    Public Property CCCOficina As String
    Public Property CCCDC As String
    Public Property CCCCta As String
    ''' <summary>
    ''' The CCE parts follow the same four-string split as the CCC parts.
    ''' </summary>
    Public Property CCEEntidad As String
    Public Property CCEOficina As String
    Public Property CCEDC As String
    Public Property CCECta As String
    Public Property TipoClte As String
    Public Property Zona As String
    Public Property Alta As DateTime?
    Public Property Colaborador As Integer?
    Public Property Oficina As String
End Class
End Namespace
