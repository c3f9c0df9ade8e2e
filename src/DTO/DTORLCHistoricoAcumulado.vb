' Defines a three-level data contract: DTO_GALVOVEL_HistoricoAcumulado wraps one
' GALVOVEL_response, which carries a result code, a result text and an array of
' GALVOVEL_HistoricoAcumuladoLista rows. Every class and property is marked with DataContract or
' DataMember, so DataContractSerializer maps them by their property names exactly as written, and
' without an Order it writes the members alphabetically. The private backing fields carry no
' attribute and are reached only through the properties.
Imports System.Runtime.Serialization

Namespace DTO
<DataContract>
Public Class DTO_GALVOVEL_HistoricoAcumulado

    ''' <summary>
    ''' _response stays Nothing until assigned, so readers must check it before reaching
    ''' codResultado or historicoAcum.
    ''' </summary>
    Private _response As GALVOVEL_response
    <DataMember>
    Public Property response() As GALVOVEL_response
        Get
            Return Me._response
        End Get
        Set
            Me._response = Value
        End Set
    End Property
End Class

<DataContract>
Public Class GALVOVEL_response

    ''' <summary>
    ''' DataMember is not marked as required, so a payload without this member leaves it at 0,
    ''' indistinguishable from a sent zero.
    ''' </summary>
    Private _codResultado As Integer
    <DataMember>
    Public Property codResultado() As Integer
        Get
            Return Me._codResultado
        End Get
        Set
            Me._codResultado = Value
        End Set
    End Property

    Private _textoResultado As String
    <DataMember>
    Public Property textoResultado() As String
        Get
            Return Me._textoResultado
        End Get
        Set
            Me._textoResultado = Value
        End Set
    End Property

    ''' <summary>
    ''' This is an array that stays Nothing, not empty, when no rows are set or received, so a loop
    ''' over historicoAcum needs a Nothing check first.
    ''' </summary>
    Private _historicoAcum() As GALVOVEL_HistoricoAcumuladoLista
    <DataMember>
    Public Property historicoAcum() As GALVOVEL_HistoricoAcumuladoLista()
        Get
            Return Me._historicoAcum
        End Get
        Set
            Me._historicoAcum = Value
        End Set
    End Property
End Class

<DataContract>
Public Class GALVOVEL_HistoricoAcumuladoLista

    Private _articulos As String
    <DataMember>
    Public Property articulos() As String
        Get
            Return Me._articulos
        End Get
        Set
            Me._articulos = Value
        End Set
    End Property

    Private _descripcion As String
    <DataMember>
    Public Property descripcion() As String
        Get
            Return Me._descripcion
        End Get
        Set
            Me._descripcion = Value
        End Set
    End Property

    ''' <summary>
    ''' cantiCV, cantiCB, cantiBV and cantiBB are independent Doubles, and no total or link between
    ''' them is kept.
    ''' </summary>
    Private _cantiCV As Double
    <DataMember>
    Public Property cantiCV() As Double
        Get
            Return Me._cantiCV
        End Get
        Set
            Me._cantiCV = Value
        End Set
    End Property

    Private _cantiCB As Double
    <DataMember>
    Public Property cantiCB() As Double
        Get
            Return Me._cantiCB
        End Get
        Set
            Me._cantiCB = Value
        End Set
    End Property

    Private _cantiBV As Double
    <DataMember>
    Public Property cantiBV() As Double
        Get
            Return Me._cantiBV
        End Get
        Set
            Me._cantiBV = Value
        End Set
    End Property

    Private _cantiBB As Double
    <DataMember>
    Public Property cantiBB() As Double
        Get
            Return Me._cantiBB
        End Get
        Set
            Me._cantiBB = Value
        End Set
    End Property

    ''' <summary>
    ''' pDto is a Single, unlike the Double quantities above, so it holds about seven significant
    ''' digits.
    ''' </summary>
    Private _pDto As Single
    <DataMember>
    Public Property pDto() As Single
        Get
            Return Me._pDto
        End Get
        Set
            Me._pDto = Value
        End Set
    End Property

    Private _promo As String
    <DataMember>
    Public Property promo() As String
        Get
            Return Me._promo
        End Get
        Set
            Me._promo = Value
        End Set
    End Property

    Private _desOrden As String
    <DataMember>
    Public Property desOrden() As String
        Get
            Return Me._desOrden
        End Get
        Set
            Me._desOrden = Value
        End Set
    End Property
End Class
End Namespace
