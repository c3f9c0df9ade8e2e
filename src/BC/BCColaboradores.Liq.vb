Namespace BC
    Partial Public Class BCColaboradores
        ''' <summary>
        ''' Liquidation totals from its sales lines (columns Vendido, Comisión): a negative commission is a cancellation.
        ''' Base = commissions - cancellations + credit (AbonoI) - other charges (CargoI); IRPF = base x IRPFP %, rounded to cents; Total = base - IRPF.
        ''' </summary>
        Public Shared Sub CalcularLiquidacion(lq As ColaboradoresLqCab, lineas As DataTable)
            Dim v = lineas.AsEnumerable().Where(Function(r) NoNulosN(r("Comisión")) >= 0).ToList()
            Dim a = lineas.AsEnumerable().Where(Function(r) NoNulosN(r("Comisión")) < 0).ToList()
            lq.Prima = v.Sum(Function(r) NoNulosN(r("Vendido")))
            lq.VentasI = CDec(v.Sum(Function(r) NoNulosN(r("Comisión"))))
            lq.VentasP = If(lq.Prima = 0, 0, CSng(Math.Round(lq.VentasI.Value / CDec(lq.Prima) * 100, 2)))
            lq.AnulacionesP = a.Count
            lq.AnulacionesI = -CDec(a.Sum(Function(r) NoNulosN(r("Comisión"))))
            lq.IRPFB = lq.VentasI - lq.AnulacionesI + lq.AbonoI.GetValueOrDefault - lq.CargoI.GetValueOrDefault
            lq.IRPFI = Math.Round(lq.IRPFB.Value * CDec(lq.IRPFP.GetValueOrDefault) / 100, 2, MidpointRounding.AwayFromZero)
            lq.Total = lq.IRPFB - lq.IRPFI
        End Sub
    End Class
End Namespace
