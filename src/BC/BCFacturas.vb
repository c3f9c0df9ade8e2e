Namespace BC


Public Class BCFacturas

    ''' <summary>
    ''' Motor para construir la consulta SQl y ver las facturas
    ''' </summary>
    ''' <param name="id">Cliente</param>
    ''' <param name="ano">Año factura</param>
    ''' <param name="mes">Mes factura</param>
    ''' <param name="fecha">Fecha pulsación en listview</param>
    ''' <returns></returns>
    Public Shared Function MakeQueryToViewFacturas(ByVal id As Long, ByVal ano As Integer, ByVal mes As Integer, ByVal fecha As Date) As String
        MakeQueryToViewFacturas = ""
        ' Zero or negative id, ano or mes adds no filter. Each filter fragment starts with " and
        ' ", so it can follow "Where 1=1" in any combination.
        Dim _c As String = ""
        Dim _m As String = ""
        Dim _a As String = ""
        ' Si está informado cliente
        If id > 0 Then _c = " and IdCliente=" & id & " "
        ' Si está informado año
        If ano > 0 Then _a = " and year(Fecha)=" & ano & " "
        ' Si está informado mes
        If mes > 0 Then _m = " and month(Fecha)=" & mes & " "

        ' A default Date (year 1) means no day was clicked. When a day is set, ano and mes are
        ' ignored and only the customer filter still applies. Convert style 102 yields yyyy.mm.dd,
        ' which matches the ToString format.
        If fecha.Year <> 1 Then    ' Se ha pulsado item en listview
            MakeQueryToViewFacturas = "select Fecha,Sr,Numero as [Nº],Total,Clientes.Nombre as [Cliente],RemesaFec as [Rem Fec], RemesaSr as [Rem Sr], RemesaNr as [Rem Nº] " & vbCrLf &
                " From VentasCabeceras left Join Clientes On VentasCabeceras.IdCliente=Clientes.ID " & vbCrLf &
                " Where 1=1 " & _c & " and Convert(Char(10), fecha, 102) = '" & fecha.ToString("yyyy.MM.dd") & "' " & vbCrLf &
                " ORDER BY FECHA,SR,NUMERO "
        ElseIf id <= 0 Then       ' No hay cliente informado
            ' With no customer, the query returns one row per invoice date with the count and sum,
            ' filtered by year and month.
            MakeQueryToViewFacturas = "select Fecha,count(Numero) as [Nº],sum(Total) as [Total] " & vbCrLf &
                " From VentasCabeceras left Join Clientes On VentasCabeceras.IdCliente=Clientes.ID " & vbCrLf &
                " Where 1=1 " & _a & " " & _m & vbCrLf &
                " GROUP BY Fecha" & vbCrLf &
                " ORDER BY FECHA "
        Else    'Con cliente seleccionado
            ' lo mostramos por adeudo
            MakeQueryToViewFacturas = "select Fecha,Sr,Numero as [Nº],Total,RemesaFec as [Rem Fec], RemesaSr as [Rem Sr], RemesaNr as [Rem Nº] " &
                " from VentasCabeceras " & vbCrLf &
                " where 1=1 " & _c & _a & _m & vbCrLf &
                " ORDER BY FECHA,SR,NUMERO "
        End If
    End Function
End Class
End Namespace
