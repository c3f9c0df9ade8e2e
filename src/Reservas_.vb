' Holds one record's identifiers, descriptive text and pricing amounts as auto-implemented
' properties with no logic, so nothing here keeps the numeric fields consistent with each other.
Imports System.Math

Namespace Model
Public Class Reservas_

    ''' <summary>
    ''' IdLista and Id are plain Integer and read as 0 until set, unlike the nullable fields below.
    ''' </summary>
    Public Property IdLista As Integer
    Public Property Id As Integer
    Public Property Accion As String
    Public Property Articulo As String
    Public Property Descripcion As String
    Public Property Recurso As String
    Public Property Colaborador As String
    ''' <summary>
    ''' Nullable amounts start as Nothing, so check HasValue before reading Value, or supply a
    ''' default with If(Precio, 0).
    ''' </summary>
    Public Property Precio As Double?
    Public Property PedidoSr As String
    Public Property PedidoNr As Integer?
    Public Property ContactoID As Integer?
    Public Property ContactoTipo As String
    Public Property Campana As String
    Public Property Lista As String
    Public Property Coste As Double?
    Public Property Venta As Double?
    Public Property pDto As Double?
    Public Property PrecioNeto As Double?
    Public Property CantidadV As Double?
    Public Property CantidadB As Double?
    Public Property Bruto As Double?
    Public Property IDto As Double?
    Public Property Base As Double?
    Public Property pIva As Double?
    Public Property pReq As Double?
    Public Property IIva As Double?
    Public Property IReq As Double?
    Public Property tIva As String
    Public Property VentaMinima As Integer?
    Public Property Descuento As String
    Public Property Total As Double?
    Public Property Nota As String
    Public Property Fecha As DateTime?
    Public Property Promo As String
    Public Property Orden As String
    Public Property Modulo As String
    ''' <summary>
    ''' These three are Single? rather than Double?, so assigning a Double needs a narrowing
    ''' conversion under Option Strict and keeps about seven significant digits.
    ''' </summary>
    Public Property IPV As Single?
    Public Property IBA As Single?
    Public Property TipoUni As String
    ''' <summary>
    ''' Short? accepts only -32768 to 32767.
    ''' </summary>
    Public Property UniCaja As Short?
    Public Property Stock As Single?

End Class
End Namespace
