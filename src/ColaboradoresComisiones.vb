Namespace Model
''' <summary>
''' Nullable fields hold Nothing until set, which is not zero; PU starts as False.
''' </summary>
Public Class ComTipos

    Public Property Codigo As String
    Public Property Descripcion As String
    Public Property CP As Single?
    Public Property CC As Single?
    Public Property AC As Short?
    Public Property PU As Boolean
    Public Property IUP As Double?
    Public Property IUC As Double?

End Class

Public Class ComColaboradores

    Public Property Colaborador As String
    Public Property Cia As String
    Public Property Ramo As String
    Public Property Producto As String
    Public Property CProduccion As Single?
    Public Property CCartera As Single?
    Public Property AnosCartera As Short?
    Public Property IUProduccion As Double?
    Public Property IUCartera As Integer?
    Public Property IU As Boolean

End Class

Public Class ColaboradoresCom

    Public Property Id As Integer
    Public Property Colaborador As String
    Public Property Campana As String
    Public Property Oportunidad As String
    Public Property Resultado As String
    Public Property Tipo As String
    Public Property Cifra As Double?

End Class

''' <summary>
''' DAOColaboradores.Apunte fills every property but Id and Saldo, and SqlInsert and SqlUpdate write
''' every one but Id, so each property name must be a column of ColaboradoresCta.
''' </summary>
Public Class ColaboradoresCta

    Public Property Id As Integer
    Public Property Fecha As Date?
    Public Property Colaborador As String
    Public Property Operacion As String
    Public Property Sr As String
    Public Property Numero As Integer?
    Public Property IDDocumento As Integer?
    Public Property Tipo As String
    Public Property Descripcion As String
    Public Property Documento As String
    ''' <summary>
    ''' Adding a Debe or Haber that is Nothing to a Decimal? gives Nothing, so one unset side blanks
    ''' the whole sum unless it is replaced with zero first.
    ''' </summary>
    Public Property Debe As Decimal?
    Public Property Haber As Decimal?
    ''' <summary>
    ''' Apunte never sets it, so it is stored as NULL; GetCuenta computes its own Saldo column as a
    ''' running sum instead.
    ''' </summary>
    Public Property Saldo As Decimal?

End Class

''' <summary>
''' Read and written by property name through Entidad, SqlInsert and SqlUpdate. CalcularLiquidacion
''' sets Prima, VentasI, VentasP, AnulacionesP, AnulacionesI, IRPFB, IRPFI and Total, and takes
''' AbonoI, CargoI and IRPFP as inputs, with an unset one counting as 0.
''' </summary>
Public Class ColaboradoresLqCab

    Public Property Id As Integer
    Public Property Colaborador As String
    Public Property Sr As String
    Public Property Numero As Integer?
    Public Property Fecha As Date?
    Public Property txt1 As String
    Public Property txt2 As String
    Public Property txt3 As String
    Public Property txt4 As String
    Public Property txt5 As String
    Public Property txt6 As String
    Public Property Nota As String
    Public Property RefPago As String
    Public Property FP As String
    Public Property FechaPago As Date?
    Public Property Prima As Double?
    ''' <summary>
    ''' Commission as a percentage of Prima, rounded to two decimals and 0 when Prima is 0: Prima
    ''' 1000 with VentasI 50 gives 5.
    ''' </summary>
    Public Property VentasP As Single?
    Public Property VentasI As Decimal?
    ''' <summary>
    ''' Holds the number of cancelled lines, not a percentage.
    ''' </summary>
    Public Property AnulacionesP As Single?
    Public Property AnulacionesI As Decimal?
    Public Property AbonoP As Single?
    Public Property AbonoI As Decimal?
    Public Property CargoP As Single?
    Public Property CargoI As Decimal?
    ''' <summary>
    ''' Percentage rate: IRPFB 200 with IRPFP 15 gives IRPFI 30 and Total 170.
    ''' </summary>
    Public Property IRPFP As Single?
    Public Property IRPFB As Decimal?
    Public Property IRPFI As Decimal?
    Public Property Total As Decimal?
    Public Property TotalP As Single?
    Public Property Situacion As String

End Class
End Namespace
