' Loads a spreadsheet into the import form's grid for preview. The user picks a file with
' btnBuscarF, which puts the file name in txtFichero.Text and the full path in its Tag. btnVP then
' reads the first sheet's name and calls LeerConfiguracion to get the connection string, query,
' default folder and filter. It fills a DataSet through OLE DB, binds it to Grid and runs
' CompruebaCampos, with InicioEspera and FinalEspera showing the progress panel around the load.
' On load, the form reads the same configuration, fills its lookup lists and splits the OPCIMPORT
' parameter into format fields.
Imports System.Data.Common
Imports System.Data.OleDb
Imports NorviNor.CRM.BC
Imports NorviNor.CRM.Entidades

Partial Public Class frmImportar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the dialog in the configured default folder. The bare file name is shown in
    ''' txtFichero, while the full path kept in Tag later replaces the &lt;fichero&gt; placeholder
    ''' of the connection string.
    ''' </summary>
    Private Sub btnBuscarF_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarF.Click
        Try
            OFD.DefaultExt = vFiltro
            OFD.FileName = ""
            OFD.InitialDirectory = vRuta
            OFD.ShowDialog()
            txtFichero.Text = OFD.SafeFileName.ToString
            txtFichero.Tag = OFD.FileName
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Sets cnnExcel, vConsulta, vRuta and vFiltro, either from tagged values in the file or from
    ''' built-in defaults. If any of the four tags is missing, it shows a message, closes the form
    ''' and returns False.
    ''' </summary>
    Private Function LeerConfiguracion() As Boolean
        Dim vPath As String
        Dim vLEER As System.IO.StreamReader
        ' v1.0.990.001(BASE): Emplear c·dula de conexiÛn de BBDD para importar Leads
        vPath = Trim(MiRutaAplicacion) & "cnnImportacionesExcell.txt"
        If compruebaFichero(vPath) = True Then
            Dim vInfo As String
            vLEER = New System.IO.StreamReader(vPath)
            vInfo = vLEER.ReadToEnd
            ' lee cadena de conexiÛn
            Dim vBuscar As String
            Dim vInicio As Integer, vFin As Integer
            Dim vResultado As String
            vLEER.Close()
            vBuscar = "<c>"
            ' InStr is 1-based and returns 0 when the tag is absent, so vInicio becomes 3 for a
            ' missing tag. For "<c>abc</c>", vInicio is 1+3=4, vFin is 7 and Mid takes 7-4=3
            ' characters, giving "abc".
            vInicio = InStr(vInfo, vBuscar)
            vInicio = vInicio + 3
            vBuscar = "</c>"
            vFin = InStr(vInfo, vBuscar)
            If vInicio > 3 And vFin <> 0 And vFin > vInicio Then
                vResultado = Mid(vInfo, vInicio, vFin - vInicio)
                cnnExcel = vResultado
            Else
                MsgBox("Revise cadena de conexión en " & vPath)
                Me.Close()
                Return False
            End If
            ' lee consulta
            vBuscar = "<s>"
            vInicio = InStr(vInfo, vBuscar)
            vInicio = vInicio + 3
            vBuscar = "</s>"
            vFin = InStr(vInfo, vBuscar)
            If vInicio > 3 And vFin <> 0 And vFin > vInicio Then
                vResultado = Mid(vInfo, vInicio, vFin - vInicio)
                vConsulta = vResultado
            Else
                MsgBox("Revise consulta en " & vPath)
                Me.Close()
                Return False
            End If
            ' lee ruta defecto
            vBuscar = "<r>"
            vInicio = InStr(vInfo, vBuscar)
            vInicio = vInicio + 3
            vBuscar = "</r>"
            vFin = InStr(vInfo, vBuscar)
            If vInicio > 3 And vFin <> 0 And vFin > vInicio Then
                vResultado = Mid(vInfo, vInicio, vFin - vInicio)
                vRuta = vResultado
                ' The folder can be written relative to the application through this placeholder.
                vRuta = Replace(vRuta, "<ruta-aplicacion>", MiRutaAplicacion)
            Else
                MsgBox("Revise ruta en " & vPath)
                Me.Close()
                Return False
            End If
            ' lee filtro fichero
            vBuscar = "<f>"
            vInicio = InStr(vInfo, vBuscar)
            vInicio = vInicio + 3
            vBuscar = "</f>"
            vFin = InStr(vInfo, vBuscar)
            If vInicio > 3 And vFin <> 0 And vFin > vInicio Then
                vResultado = Mid(vInfo, vInicio, vFin - vInicio)
                vFiltro = vResultado
            Else
                MsgBox("Revise filtro en " & vPath)
                Me.Close()
                Return False
            End If
        Else
            ' Without the configuration file, the connection points at the chosen file inside the
            ' Ficheros folder. The query reads the whole first sheet, whose name must already be
            ' in vNombrePrimeraHoja.
            cnnExcel = "provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & MiRutaAplicacion & "Ficheros\" & txtFichero.Text & "'; Extended Properties=Excel 12.0;"
            vConsulta = "select * from [" & vNombrePrimeraHoja & "]"
            vRuta = MiRutaAplicacion & "Ficheros\"
            vFiltro = ".xls|.xlsx"
        End If
        Return True
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnVP.Click
        ' With no file chosen, the click only opens the browse dialog, and a second click is
        ' needed to load.
        If txtFichero.Text = "" Then
            btnBuscarF.PerformClick()
            Return
        End If
        Dim vPath As String
        vPath = MiRutaAplicacion & "Ficheros\" & txtFichero.Text
        If System.IO.File.Exists(vPath) = False Then Exit Sub
        Try
            Dim vT As String = "Cargando Fichero ... Por favor espere (puede tardar varios minutos, dependiendo de los registros a cargar)"
            InicioEspera(vT)
            ' The sheet name must be known before LeerConfiguracion runs, because its default
            ' query is built from it.
            vNombrePrimeraHoja = NorviNor.CRM.BC.Base.ObtenerNombrePrimeraHoja(vPath)
            If LeerConfiguracion() = False Then
                MsgBox("Problema en Leer Configuración")
                Me.Close()
                Exit Sub
            End If
            ' Only a configured connection string carries this placeholder, so the default one is
            ' left unchanged here.
            cnnExcel = Replace(cnnExcel, "<fichero>", CStr(txtFichero.Tag))
            Dim Conexion As New OleDbConnection(cnnExcel)
            Dim Adaptador As New OleDbDataAdapter(vConsulta, Conexion)
            Adaptador.TableMappings.Clear()
            Adaptador.TableMappings.Add("Table", "TestTable")

            Dim vDataSet As New DataSet
            Adaptador.Fill(vDataSet)
            Grid.DataSource = Nothing
            Grid.Columns.Clear()
            Grid.Refresh()
            ' The last table of the DataSet is bound, which here is the single one mapped to
            ' TestTable.
            Grid.DataSource = vDataSet.Tables(vDataSet.Tables.Count - 1)
            Conexion.Close()
            Conexion.Dispose()
            'cargadas las columnas en el grid
            Progreso.Maximum = Grid.RowCount
            Progreso.Minimum = 0
            CompruebaCampos()
            btnVP.Enabled = True
            FinalEspera()
        Catch ex As Exception
            PanelAvance.Visible = False
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The message is kept in the label's Tag as well as its Text.
    ''' </summary>
    Private Sub InicioEspera(ByRef vT As String)
        btnImportar.Enabled = False
        lblEstado.Text = vT
        lblEstado.Tag = vT
        PanelAvance.Visible = True
        PanelAvance.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub
    Private Sub FinalEspera()
        btnImportar.Enabled = True
        lblEstado.Text = ""
        PanelAvance.Visible = False
        PanelAvance.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub frmImportar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The sheet name is read here only if the text box already names an existing file, so that
        ' the default query can be built.
        If vNombrePrimeraHoja = "" Then
            Dim vPath As String
            vPath = MiRutaAplicacion & "Ficheros\" & txtFichero.Text
            If System.IO.File.Exists(vPath) Then
                vNombrePrimeraHoja = NorviNor.CRM.BC.Base.ObtenerNombrePrimeraHoja(vPath)
            End If
        End If
        If LeerConfiguracion() = False Then
            MsgBox("Problema en Leer Configuración")
            Me.Close()
        End If

        CargarCampanas()
        CargarListas()
        CargarPlantillas()
        CargarCampos()
        vvvOpcImport = NoNulos(NorviNor.CRM.BC.Base.LeeParametro("OPCIMPORT", "S"))
        Dim vOpc As String()
        ' Field 0 is not used, and fields 1 to 8 go to vFmtX0 through vFmtX7. A shorter string
        ' leaves the remaining fields unchanged, so "S|A|B" sets vFmtX0 to "A" and vFmtX1 to "B".
        vOpc = vvvOpcImport.Split("|"c)
        If vOpc.Length >= 9 Then vFmtX7 = vOpc(8)
        If vOpc.Length >= 8 Then vFmtX6 = vOpc(7)
        If vOpc.Length >= 7 Then vFmtX5 = vOpc(6)
        If vOpc.Length >= 6 Then vFmtX4 = vOpc(5)
        If vOpc.Length >= 5 Then vFmtX3 = vOpc(4)
        If vOpc.Length >= 4 Then vFmtX2 = vOpc(3)
        If vOpc.Length >= 3 Then vFmtX1 = vOpc(2)
        If vOpc.Length >= 2 Then vFmtX0 = vOpc(1)
        Me.Text = "Importar - Actualizar desde ficheros .xls/.xlsx V." & Application.ProductVersion
    End Sub
End Class
