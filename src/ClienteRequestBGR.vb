Imports System.Runtime.Serialization

''' <summary>
''' Each property marked DataMember is serialized by its name; a property without that attribute
''' would be left out.
''' </summary>
<DataContract>
Public Class ClienteRequestBGR
    <DataMember>
    Public Property Usuario As String
    <DataMember>
    Public Property Token As String
    <DataMember>
    Public Property Codigo As String
    <DataMember>
    Public Property CIF As String

End Class
