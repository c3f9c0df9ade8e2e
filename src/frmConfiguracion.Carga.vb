' Fills this configuration screen's drop-down lists when it loads and logs the user out when it
' closes. On load, each list is bound to rows from the profiles table or a database query, showing
' Descripcion and using Codigo as the value, and is then blanked. Only after every list is bound
' do CargarEntidades, LeerConfiguracion and CargarComboSistema run, in that order. Any exception
' during loading is passed on unchanged.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports AsterNET.Manager
Imports AsterNET.Manager.Action
Imports AsterNET.Manager.Response


Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Application.Exit ends the whole application, so closing this screen also closes every other
    ''' open form, not just this one. Mono's Application.Exit raises no FormClosed, so the user is
    ''' logged out first (CerrarAplicacion), as the company menu does on closing.
    ''' </summary>
    Private Sub frmConfiguracion_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BC.Base.CerrarAplicacion(Me.Name)
    End Sub

    Private Sub frmConfiguracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Every box follows the same steps: bind it, set the display and value columns, then
            ' clear its text and selection. Binding otherwise selects the first row, so clearing
            ' makes each box start empty.
            With cboPerfilSup

                .DataSource = TablaPerfiles()
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            With cboCue1

                ' Each questionnaire box runs its own query rather than sharing one table, because
                ' boxes bound to the same data source share one position and would all change
                ' together.
                .DataSource = ObtenerDatos("select Codigo,Descripcion from Cuestionarios order by orden ")
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            With cboCue2

                .DataSource = ObtenerDatos("select Codigo,Descripcion from Cuestionarios order by orden ")
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            With cboCue3

                .DataSource = ObtenerDatos("select Codigo,Descripcion from Cuestionarios order by orden ")
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            With cboCue4

                .DataSource = ObtenerDatos("select Codigo,Descripcion from Cuestionarios order by orden ")
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            With usContratoTipo

                .DataSource = ObtenerDatos("select Codigo,Descripcion from TiposContratos order by Orden")
                .DisplayMember = "Descripcion"
                .ValueMember = "Codigo"
                .ResetText()
                .SelectedValue = ""
            End With

            ' The lists are bound first, so their rows already exist when the saved settings are
            ' read.
            CargarEntidades()
            LeerConfiguracion()

            CargarComboSistema()

        Catch ex As Exception
            ' Rethrows with the original stack trace, so a failed query stops the load.
            Throw
        End Try
    End Sub

End Class
