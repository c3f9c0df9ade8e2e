' The menu's panels (frmMenuEmpresa, frmLista): read-only views over Campanas, ListaTrabajo, Acciones,
' Ventas and Llamadas, each the detail grid frmPanelS with its own query.

''' <summary>State of each open campaign: records in its work lists, closed, pending, actions.</summary>
Public Class frmPanelEstado
    Inherits frmPanelS
    Private Sub Estado(sender As Object, e As EventArgs) Handles MyBase.Load, btnVer.Click
        Text = "Estado de las campañas"
        Grid.DataSource = DAO.DAOCampanas.Campanas_GetEstado_Todas(False)
    End Sub
End Class

''' <summary>Sales by campaign and operator.</summary>
Public Class frmPanelVentas
    Inherits frmPanelS
    Public Sub New()
        Text = "Panel de ventas"
        btnVer.Tag = "select v.Campana, c.Descripcion as [Campaña], v.Colaborador as Operador, o.Nombre as [Operador(a)], count(v.Id) as Pedidos, sum(v.Base) as Base, sum(v.Importe) as Total " &
            "from Ventas v left join Campanas c on v.Campana=c.Codigo left join Colaboradores o on v.Colaborador=o.Codigo " &
            "group by v.Campana, c.Descripcion, v.Colaborador, o.Nombre order by v.Campana, sum(v.Base) desc"
    End Sub
End Class

''' <summary>Sales amounts by campaign and month.</summary>
Public Class frmPanelImportes
    Inherits frmPanelS
    Public Sub New()
        Text = "Importes de ventas"
        btnVer.Tag = "select v.Campana, c.Descripcion as [Campaña], year(v.PedidoFe) as [Año], month(v.PedidoFe) as Mes, count(v.Id) as Pedidos, sum(v.Bruto) as Bruto, sum(v.Base) as Base, sum(v.IvaI) as IVA, sum(v.Importe) as Total " &
            "from Ventas v left join Campanas c on v.Campana=c.Codigo group by v.Campana, c.Descripcion, year(v.PedidoFe), month(v.PedidoFe) order by v.Campana, year(v.PedidoFe), month(v.PedidoFe)"
    End Sub
End Class

''' <summary>Arranged appointments (LEADs): the actions marked LED, newest first.</summary>
Public Class frmPanelLEADs
    Inherits frmPanelS
    Public Sub New()
        Text = "Concertaciones (LEADs)"
        btnVer.Tag = "select a.Fecha, a.Campana, a.Lista, a.Operador, a.ContactoTipo, a.ContactoID, r.Descripcion as Resultado, a.Nota " &
            "from Acciones a left join Resultados r on a.Resultado=r.Codigo where a.LED=1 order by a.Fecha desc"
    End Sub
End Class

''' <summary>Opportunities pipe: actions by situation, with the situation's probability.</summary>
Public Class frmPanelPipe
    Inherits frmPanelS
    Public Sub New()
        Text = "Pipe de oportunidades"
        btnVer.Tag = "select a.Campana, a.Situacion, s.Descripcion as [Situación], s.Porcentaje as [%], count(a.Id) as Oportunidades " &
            "from Acciones a left join Situaciones s on a.Situacion=s.Codigo where isnull(a.Situacion,'')<>'' group by a.Campana, a.Situacion, s.Descripcion, s.Porcentaje order by a.Campana, s.Porcentaje"
    End Sub
End Class

''' <summary>LEADs received from outside (actions marked LED that carry an origin), newest first.</summary>
Public Class frmLeadsRecibidos
    Inherits frmPanelS
    Public Sub New()
        Text = "LEADs recibidos"
        btnVer.Tag = "select a.Fecha, a.Origen, a.Campana, a.Lista, a.Operador, a.ContactoTipo, a.ContactoID, a.Nota from Acciones a where a.LED=1 and isnull(a.Origen,'')<>'' order by a.Fecha desc"
    End Sub
End Class
