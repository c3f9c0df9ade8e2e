Namespace DAO
    ' Collaborator commission liquidations (ColaboradoresLqCab), the sales they pay (Ventas LiqO/LiqS) and the account (ColaboradoresCta).
    Partial Public Class DAOColaboradores
        ''' <summary>Supervisors are paid ComSImp and marked LiqS; the other profiles ComOImp and LiqO.</summary>
        Private Shared Function LetraPerfil(supervisor As Boolean) As String
            Return If(supervisor, "S", "O")
        End Function

        ''' <summary>The collaborator's sales (a supervisor's: those of the operators he supervises) not yet liquidated up to hasta (Nothing: all), or, with sr, those of liquidation sr-numero.</summary>
        Public Shared Function VentasLiquidacion(colaborador As String, supervisor As Boolean, hasta As Date?, Optional sr As String = Nothing, Optional numero As Integer = 0) As DataTable
            Dim c As String = LetraPerfil(supervisor)
            Dim sql As String = "SELECT t0.Id, ta.Fecha, t1.Descripcion as [Campaña], t2.Nombre as Cliente, t0.Importe as Vendido, t0.Com" & c & "Imp as [Comisión]" &
                " FROM Ventas as t0 LEFT JOIN Acciones as ta ON t0.IDAccion=ta.ID LEFT JOIN Campanas as t1 ON ta.Campana=t1.Codigo" &
                " LEFT JOIN Clientes as t2 ON ta.ContactoID=t2.ID WHERE " & If(supervisor, "ta.Operador IN (SELECT Codigo FROM Colaboradores WHERE Inspector=@c)", "ta.Operador=@c") & " AND "
            If sr Is Nothing Then
                sql &= "ISNULL(t0.Liq" & c & ",0)=0" & If(hasta.HasValue, " AND ta.Fecha<@h", "")
            Else
                sql &= "t0.Liq" & c & "Sr=@s AND t0.Liq" & c & "Nr=@n"
            End If
            Return SqlTabla(sql & " ORDER BY ta.Fecha, t0.Id", Prm("@c", colaborador), Prm("@h", If(hasta.HasValue, CObj(hasta.Value.Date.AddDays(1)), Nothing)), Prm("@s", sr), Prm("@n", numero))
        End Function

        Public Shared Function GetLiquidacion(colaborador As String, sr As String, numero As Integer) As ColaboradoresLqCab
            Return Primera(Of ColaboradoresLqCab)("SELECT * FROM ColaboradoresLqCab WHERE Colaborador=@c AND Sr=@s AND Numero=@n", Prm("@c", colaborador), Prm("@s", sr), Prm("@n", numero))
        End Function

        ''' <summary>Saves the liquidation (a new one takes the next number of its series), marks its sales and books it in the account; returns its Id.</summary>
        Public Shared Function GrabarLiquidacion(lq As ColaboradoresLqCab, ventas As IEnumerable(Of Long), supervisor As Boolean) As Integer
            Dim c As String = LetraPerfil(supervisor)
            If lq.Id = 0 Then
                If lq.Numero.GetValueOrDefault = 0 Then lq.Numero = CInt(NoNulosN(SqlEscalar("SELECT MAX(Numero) FROM ColaboradoresLqCab WHERE Sr=@s", Prm("@s", lq.Sr)))) + 1
                lq.Id = CInt(SqlInsert("ColaboradoresLqCab", lq, "Id"))
            Else
                SqlUpdate("ColaboradoresLqCab", lq, "Id")
            End If
            SqlEjecuta("UPDATE Ventas SET Liq" & c & "=0, Liq" & c & "Sr=NULL, Liq" & c & "Nr=NULL WHERE Liq" & c & "Sr=@s AND Liq" & c & "Nr=@n", Prm("@s", lq.Sr), Prm("@n", lq.Numero))
            For Each v As Long In ventas
                SqlEjecuta("UPDATE Ventas SET Liq" & c & "=1, Liq" & c & "Sr=@s, Liq" & c & "Nr=@n WHERE Id=@v", Prm("@s", lq.Sr), Prm("@n", lq.Numero), Prm("@v", v))
            Next
            Apunte(lq, "L", lq.Total.GetValueOrDefault, 0, "Liquidación de comisiones")
            Return lq.Id
        End Function

        ''' <summary>Records the payment of a saved liquidation and books it in the account against the liquidation.</summary>
        Public Shared Sub RegistrarPagoLiquidacion(lq As ColaboradoresLqCab)
            lq.Situacion = "P"
            SqlEjecuta("UPDATE ColaboradoresLqCab SET FechaPago=@f, RefPago=@r, FP=@p, Situacion=@s WHERE Id=@i", Prm("@f", lq.FechaPago), Prm("@r", lq.RefPago), Prm("@p", lq.FP), Prm("@s", lq.Situacion), Prm("@i", lq.Id))
            Apunte(lq, "P", 0, lq.Total.GetValueOrDefault, "Pago " & lq.RefPago)
        End Sub

        Public Shared Sub BorrarLiquidacion(lq As ColaboradoresLqCab, supervisor As Boolean)
            Dim c As String = LetraPerfil(supervisor)
            SqlEjecuta("UPDATE Ventas SET Liq" & c & "=0, Liq" & c & "Sr=NULL, Liq" & c & "Nr=NULL WHERE Liq" & c & "Sr=@s AND Liq" & c & "Nr=@n", Prm("@s", lq.Sr), Prm("@n", lq.Numero))
            SqlEjecuta("DELETE FROM ColaboradoresCta WHERE Tipo='LQ' AND IDDocumento=@i", Prm("@i", lq.Id))
            SqlEjecuta("DELETE FROM ColaboradoresLqCab WHERE Id=@i", Prm("@i", lq.Id))
        End Sub

        ''' <summary>One account line per liquidation and operation (L liquidation in Debe, P payment in Haber): kept up to date, not repeated.</summary>
        Private Shared Sub Apunte(lq As ColaboradoresLqCab, op As String, debe As Decimal, haber As Decimal, descripcion As String)
            Dim a As New ColaboradoresCta With {.Fecha = If(op = "P", lq.FechaPago, lq.Fecha), .Colaborador = lq.Colaborador, .Operacion = op, .Sr = lq.Sr, .Numero = lq.Numero,
                .IDDocumento = lq.Id, .Tipo = "LQ", .Descripcion = descripcion, .Documento = lq.Sr & "-" & lq.Numero, .Debe = debe, .Haber = haber}
            If SqlUpdate("ColaboradoresCta", a, "Id", "IDDocumento,Tipo,Operacion") = 0 Then SqlInsert("ColaboradoresCta", a, "Id")
        End Sub

        ''' <summary>The collaborator's account with the running balance after each line (Saldo = Debe - Haber up to it).</summary>
        Public Shared Function GetCuenta(colaborador As String) As DataTable
            Return SqlTabla("SELECT T1.Fecha, T1.Sr, T1.Numero, T1.Operacion, T1.Descripcion, T1.Documento, T1.Debe, T1.Haber," &
                " (SELECT SUM(T2.Debe)-SUM(T2.Haber) FROM ColaboradoresCta as T2 WHERE T2.Colaborador=@c AND T2.Id<=T1.Id) as Saldo" &
                " FROM ColaboradoresCta as T1 WHERE T1.Colaborador=@c ORDER BY T1.Id", Prm("@c", colaborador))
        End Function

        ''' <summary>IRPF withheld in the liquidations of a year, per collaborator and quarter (one collaborator or, with "", all).</summary>
        Public Shared Function GetIRPF(ano As Integer, colaborador As String) As DataTable
            Return SqlTabla("SELECT t0.Colaborador, c.Nombre, (MONTH(t0.Fecha)+2)/3 as Trimestre, COUNT(*) as Liquidaciones, SUM(t0.IRPFB) as Base, SUM(t0.IRPFI) as IRPF" &
                " FROM ColaboradoresLqCab as t0 LEFT JOIN Colaboradores as c ON t0.Colaborador=c.Codigo WHERE YEAR(t0.Fecha)=@a AND (@c='' OR t0.Colaborador=@c)" &
                " GROUP BY t0.Colaborador, c.Nombre, (MONTH(t0.Fecha)+2)/3 ORDER BY c.Nombre, Trimestre", Prm("@a", ano), Prm("@c", colaborador))
        End Function
    End Class
End Namespace
