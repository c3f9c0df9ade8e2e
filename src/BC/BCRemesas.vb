Namespace BC


Public Class BCRemesas


    ''' <summary>
    ''' Motor para construir la consulta SQl y ver los abonos en remesas
    ''' </summary>
    ''' <param name="id">Cliente</param>
    ''' <param name="ano">Año remesa</param>
    ''' <param name="mes">Mes remesa</param>
    ''' <param name="fecha">Fecha pulsación en listview</param>
    ''' <returns></returns>
    Public Shared Function MakeQueryToViewRemesas(ByVal id As Long, ByVal ano As Integer, ByVal mes As Integer, ByVal fecha As Date) As String
        ' This builds the same three query shapes as the invoice listing, but dates come from
        ' RemesaAbo. Only invoices with a nonzero RemesaNr are included, and a null RemesaNr
        ' counts as 0.
        MakeQueryToViewRemesas = ""
        ' Zero or negative id, ano or mes adds no filter, and each fragment starts with " and ".
        Dim _c As String = ""
        Dim _m As String = ""
        Dim _a As String = ""
        ' Si está informado cliente
        If id > 0 Then _c = " and IdCliente=" & id & " "
        ' Si está informado año
        If ano > 0 Then _a = " and year(RemesaAbo)=" & ano & " "
        ' Si está informado mes
        If mes > 0 Then _m = " and month(RemesaAbo)=" & mes & " "

        ' Once a day is clicked, ano and mes are ignored and the customer filter still applies.
        ' Style 102 and "yyyy.MM.dd" produce the same text for comparison.
        If fecha.Year <> 1 Then    ' Se ha pulsado item en listview
            MakeQueryToViewRemesas = "select RemesaAbo as [Abono], RemesaSr as [Sr], RemesaNr as [Nº],Total as [Adeudo], Fecha as [Fecha Fra], Sr as [Sr Fra],Numero as [Nr Fra],Clientes.Nombre as [Cliente]  " & vbCrLf &
                " from VentasCabeceras left join Clientes on VentasCabeceras.IdCliente=Clientes.ID " & vbCrLf &
                " Where Isnull(RemesaNr,0)<>0 " & _c & " and Convert(Char(10), RemesaAbo, 102) = '" & fecha.ToString("yyyy.MM.dd") & "' " & vbCrLf &
                " ORDER BY Abono,SR,NUMERO "
        ElseIf id <= 0 Then       ' No hay cliente informado
            ' With no customer, the query returns one row per remittance (payment date, Recurso,
            ' series and number) with its debit count and total. With a customer, it lists each
            ' debited invoice instead.
            MakeQueryToViewRemesas = "select RemesaAbo as [Abono],Recurso as [Norma],RemesaSr as [Sr],RemesaNr as [Nº],Count(id) as [Adeudos],   " & vbCrLf &
                "Sum(Total) as [Importe] from VentasCabeceras " & vbCrLf &
                " Where Isnull(RemesaNr,0)<>0  " & _a & " " & _m & vbCrLf &
                " GROUP BY RemesaAbo,Recurso,RemesaSr,RemesaNr " & vbCrLf &
                " ORDER BY RemesaAbo,Recurso,RemesaSr,RemesaNr "
        Else    'Con cliente seleccionado
            ' lo mostramos por adeudo
            MakeQueryToViewRemesas = "select RemesaAbo as [Abono], RemesaSr as [Sr], RemesaNr as [Nº],Total as [Adeudo], Fecha as [Fecha Fra], Sr as [Sr Fra],Numero as [Nr Fra], Clientes.Nombre as [Cliente] " &
                " from VentasCabeceras left join Clientes on VentasCabeceras.IdCliente=Clientes.ID" & vbCrLf &
                " where Isnull(RemesaNr,0)<>0 " & _c & _a & _m & vbCrLf &
                " ORDER BY Abono,SR,NUMERO  "
        End If
    End Function
End Class
End Namespace
