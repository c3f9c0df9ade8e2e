' Helpers for the order editor form that update the status area (help label and progress bar) and
' fill the payment-type and wholesaler combo boxes from SQL queries run through
' modFunciones.ObtenerDatos.
Imports ActiveUp.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmEditorPedidos2
    Inherits System.Windows.Forms.Form

    Private Sub Digo(ByRef _t As String)
        Me.lblAyuda.Text = _t
        Me.Ayuda.Refresh()
    End Sub
    ''' <summary>
    ''' A maximum of zero hides the bar instead of setting a range; otherwise the values are
    ''' narrowed with CInt, so the value must lie between min and max or the ProgressBar throws.
    ''' </summary>
    Private Sub MIprogreso(ByRef _min As Long, ByRef _max As Long, ByRef _v As Long)
        If _max = 0 Then
            Me.pgrPie.Visible = False
        Else
            Me.pgrPie.Minimum = CInt(_min)
            Me.pgrPie.Maximum = CInt(_max)
            Me.pgrPie.Value = CInt(_v)
            Me.pgrPie.Visible = True
        End If
        Me.Ayuda.Refresh()
    End Sub
    Private Sub CargarFP()
        With Me.cboFP
            .DisplayMember = "Descripcion"
            .ValueMember = "Codigo"
            ' The '*' code is excluded, and ResetText clears the displayed text.
            .DataSource = modFunciones.ObtenerDatos("select codigo,descripcion from TiposFp where codigo<>'*' order by orden,codigo")
            .ResetText()
        End With
    End Sub

    Private Sub CargarMayoristas()
        Dim _Sql As String
        Dim _dt As DataTable
        _dt = New DataTable
        _Sql = "select t0.codigo, t0.nombre from colaboradores t0 left join Perfiles t1 on t0.perfil=t1.codigo "
        ' isnull makes collaborators with no matching profile count as non-wholesale.
        _Sql = _Sql & " where isnull(t1.mayorista,0)=1 "
        If txtfiltroMayor.TextLength > 0 Then
            ' Single quotes are doubled so the filter stays inside the literal, e.g. O'Neil
            ' becomes O''Neil.
            _Sql = _Sql & " and nombre like '%" & Replace(txtfiltroMayor.Text, "'", "''") & "%' "
        End If
        _Sql = _Sql & " ORDER BY t0.NOMBRE "
        With cboMayor
            .DisplayMember = "Nombre"
            .ValueMember = "Codigo"
            .DataSource = modFunciones.ObtenerDatos(_Sql)
            ' The first wholesaler is selected when any exist; otherwise nothing is selected.
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            Else
                .SelectedIndex = -1
            End If
        End With
    End Sub

End Class
