Imports System.Windows.Forms
Imports OfficeOpenXml

' Import and export: contacts into a campaign list from an Excel file (frmImportar), televenta articles
' and tariffs (frmImportTeleventa), activity export to Excel (frmExportarActividad) and query export (frmExportarConsulta).
Public Class ImportarTests
    ''' <summary>
    ''' M is "I" followed by the low-order digits of the current tick count. Every code, CIF, phone
    ''' number and temp folder in this class is built from it. Each run's rows and files therefore
    ''' differ from earlier runs, and the asserts can find them with like 'M%'.
    ''' </summary>
    Private Shared ReadOnly M As String = "I" & DateTime.Now.Ticks.ToString().Substring(9)
    ''' <summary>
    ''' Holds the text of every message box seen since the last Responder call, each text followed
    ''' by "#". The asserts search it after the form's buttons have been clicked.
    ''' </summary>
    Private Shared Aviso As String

    ''' <summary>
    ''' Connects to the database and sets the session globals that the forms read. It then points
    ''' the application folder at a temp folder named after M. The SQL port comes from
    ''' NORVINOR_SQL_PORT, or 14330 when that variable is unset.
    ''' </summary>
    Private Shared Sub Preparar()
        Db.Conectar()
        vvvTrue = "1" : vAnd = "+" : vvvUsu = "admin" : vvvUsuCampana = ""
        vvvServidor = "127.0.0.1" : vvvPuerto = CLng(If(Environment.GetEnvironmentVariable("NORVINOR_SQL_PORT"), "14330")) : vvvBD = "CRM" : vvvBDUsuario = "sa" : vvvBDPwd = "x"
        MiRutaAplicacion = IO.Path.Combine(IO.Path.GetTempPath(), M) & IO.Path.DirectorySeparatorChar
        ' The empty entry creates the root folder itself. CreateDirectory does nothing on a folder
        ' that already exists, so several tests in one run can call Preparar.
        For Each d In {"", "Ficheros", "FicherosImport", "Export"}
            IO.Directory.CreateDirectory(MiRutaAplicacion & d)
        Next
    End Sub

    ' Answers every message box with OK (or Yes) and keeps the texts seen (Mono's message box holds its text in msgbox_text).
    Private Shared Function Responder() As Timer
        ' Clearing the texts here means a test's asserts only see boxes raised after its own
        ' Responder call.
        Aviso = ""
        ' This is a Windows Forms timer, so it ticks on the UI thread inside any message loop.
        ' That includes the loop of a modal box that is blocking a PerformClick. This is how a box
        ' gets answered while the click that raised it is still running.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' ToList takes a snapshot because clicking or closing a box removes
                               ' it from OpenForms while the loop runs.
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
                                   ' If the field is absent, ?. gives Nothing and CStr turns that
                                   ' into "". A "#" is still appended, so each box seen adds one
                                   ' entry.
                                   Aviso &= CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)) & "#"
                                   Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.OK Or x.DialogResult = DialogResult.Yes)
                                   ' A box with neither an OK nor a Yes button is simply closed.
                                   If b IsNot Nothing Then b.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        ' The caller must Stop the returned timer; until then it keeps answering boxes.
        Return t
    End Function

    ''' <summary>
    ''' Writes the jagged array into a new sheet named "Hoja1". Element (f)(c) goes to cell (f+1,
    ''' c+1) because EPPlus cells start at 1, and the first inner array is the header row.
    ''' </summary>
    Private Shared Sub Hoja(ruta As String, filas As Object()())
        Using p As New ExcelPackage(New IO.FileInfo(ruta))
            Dim w = p.Workbook.Worksheets.Add("Hoja1")
            For f = 0 To filas.Length - 1
                For c = 0 To filas(f).Length - 1
                    w.Cells(f + 1, c + 1).Value = filas(f)(c)
                    ' Date values get a day/month/year format so that they are stored and read
                    ' back as dates.
                    If TypeOf filas(f)(c) Is Date Then w.Cells(f + 1, c + 1).Style.Numberformat.Format = "dd/mm/yyyy"
                Next
            Next
            p.Save()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, passed through NoNulosN; it is used for count(*)
    ''' queries. The query must return at least one row.
    ''' </summary>
    Private Shared Function N(sql As String) As Long
        Return NoNulosN(ObtenerDatos(sql).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Creates an open campaign (Cerrada 0) and a list, and links them in CampanasLT. This is what
    ''' gives the forms' campaign and list combos something to select.
    ''' </summary>
    Private Shared Sub CampanaLista(c As String, l As String)
        EjecutaBD("insert into Campanas (Codigo, Descripcion, Cerrada, Orden) values ('" & c & "', 'Camp " & c & "', 0, '1')")
        EjecutaBD("insert into ListasT (Codigo, Descripcion) values ('" & l & "', 'Lista " & l & "')")
        EjecutaBD("insert into CampanasLT (Campana, ListaT) values ('" & c & "', '" & l & "')")
    End Sub

    <Fact>
    Public Sub ImportaContactosConDireccionEnListaSinDuplicarCIFyMarcaRobinson()
        Preparar()
        ' The prefixes keep the campaign, list and template codes apart while they share M.
        Dim c = "C" & M, l = "L" & M, pl = "P" & M
        CampanaLista(c, l)
        ' Each template row maps a sheet header (Origen) to a column (Destino) of a target: C for
        ' the contact and D1 for its address. NoSiExiste is set only on the NIF to CIF row.
        EjecutaBD("insert into Importaciones (Plantilla, Origen, Destino, Tipo, NoSiExiste) values ('" & pl & "', 'NOMBRE', 'Nombre', 'C', 0), ('" & pl & "', 'NIF', 'CIF', 'C', 1), ('" & pl & "', 'TELEFONO', 'Telefono1', 'C', 0), ('" & pl & "', 'CALLE', 'D1', 'D1', 0)")
        ' This Robinson phone ends in 4, which is the phone of the fifth sheet row ("Cuatro").
        EjecutaBD("insert into Robinson (TELEFONO1, Fecha) values ('9" & M.Substring(1, 7) & "4', getdate())")
        ' Five data rows. The third repeats the first row's CIF M&"A", and the fourth carries the
        ' Robinson phone.
        Hoja(MiRutaAplicacion & "Ficheros\imp.xlsx".Replace("\", IO.Path.DirectorySeparatorChar), {
             New Object() {"NOMBRE", "NIF", "TELEFONO", "CALLE"},
             New Object() {"Uno", M & "A", "9" & M.Substring(1, 7) & "1", "Calle 1"},
             New Object() {"Dos", M & "B", "9" & M.Substring(1, 7) & "2", "Calle 2"},
             New Object() {"Uno bis", M & "A", "9" & M.Substring(1, 7) & "3", "Calle 3"},
             New Object() {"Cuatro", M & "D", "9" & M.Substring(1, 7) & "4", "Calle 4"},
             New Object() {"Cinco", M & "E", "9" & M.Substring(1, 7) & "5", "Calle 5"}})
        ' The responder starts before the form opens so that boxes raised by the preview or the
        ' import are answered.
        Dim t = Responder()
        Dim f As New frmImportar
        ' DoEvents lets the form's load run, so the combos are filled before their SelectedValue
        ' is set.
        f.Show() : Application.DoEvents()
        f.cboPlantilla.SelectedValue = pl
        ' Tag carries the full path; Text shows only the file name.
        f.txtFichero.Text = "imp.xlsx" : f.txtFichero.Tag = MiRutaAplicacion & "Ficheros\imp.xlsx"
        f.btnVP.PerformClick()
        ' The five data rows, without the header row.
        Assert.Equal(5, f.Grid.Rows.Count)
        f.cboCampana.SelectedValue = c : f.cboLista.SelectedValue = l : f.chkClte.Checked = True
        f.btnImportar.PerformClick()
        t.Stop() : f.Close()
        ' Worked count: 5 rows give 4 new contacts plus 1 whose CIF already existed (the repeated
        ' M&"A"). Of the new ones, 1 has the Robinson phone.
        Assert.Contains("4 nuevos, 1 ya existían, 1 en lista Robinson", Aviso)
        Assert.Equal(4, N("select count(*) from Clientes where CIF like '" & M & "%'"))
        ' The first row with a CIF wins: the later "Uno bis" row does not overwrite the name.
        Assert.Equal("Uno", NoNulos(ObtenerDatos("select Nombre from Clientes where CIF='" & M & "A'").Rows(0)(0)))
        ' The repeated CIF adds no row to the list, while the Robinson contact does: 4 rows in
        ' all.
        Assert.Equal(4, N("select count(*) from ListaTrabajo where Campana='" & c & "' and Lista='" & l & "'"))
        ' The Robinson contact is listed but flagged with Robinson=1.
        Assert.Equal(1, N("select count(*) from ListaTrabajo where Campana='" & c & "' and Robinson=1 and Telefono1='9" & M.Substring(1, 7) & "4'"))
        ' The CALLE column became a Direcciones row tied to the contact through ContactoID and
        ' ContactoTipo 'C'.
        Assert.Equal(1, N("select count(*) from Direcciones d join Clientes c on d.ContactoID=c.ID and d.ContactoTipo='C' where c.CIF='" & M & "B' and d.D1='Calle 2'"))
    End Sub

    <Fact>
    Public Sub ImportaLasPersonasDeCadaTipoDelContacto()
        Preparar()
        ' The extra "P" keeps these codes apart from the other test's codes, which share the same
        ' M.
        Dim c = "C" & M & "P", l = "L" & M & "P", pl = "P" & M & "P"
        CampanaLista(c, l)
        ' GERENTE and CONTABLE both map to Nombre, but under person types P1 and P2. One sheet row
        ' should therefore give the contact two Personas rows.
        EjecutaBD("insert into Importaciones (Plantilla, Origen, Destino, Tipo, NoSiExiste) values ('" & pl & "', 'NOMBRE', 'Nombre', 'C', 0), ('" & pl & "', 'NIF', 'CIF', 'C', 1), ('" & pl & "', 'GERENTE', 'Nombre', 'P1', 0), ('" & pl & "', 'CONTABLE', 'Nombre', 'P2', 0)")
        Hoja(MiRutaAplicacion & "Ficheros\per.xlsx".Replace("\", IO.Path.DirectorySeparatorChar), {
             New Object() {"NOMBRE", "NIF", "GERENTE", "CONTABLE"},
             New Object() {"Con personas", M & "P", "Ana Gil", "Luis Paz"}})
        Dim t = Responder()
        Dim f As New frmImportar
        f.Show() : Application.DoEvents()
        f.cboPlantilla.SelectedValue = pl
        f.txtFichero.Text = "per.xlsx" : f.txtFichero.Tag = MiRutaAplicacion & "Ficheros\per.xlsx"
        f.btnVP.PerformClick()
        f.cboCampana.SelectedValue = c : f.cboLista.SelectedValue = l : f.chkClte.Checked = True
        f.btnImportar.PerformClick()
        t.Stop() : f.Close()
        Dim dt = ObtenerDatos("select p.Nombre from Personas p join Clientes c on p.ContactoID=c.ID and p.ContactoTipo='C' where c.CIF='" & M & "P' order by p.Nombre")
        ' The order by makes the comparison with the expected array independent of insert order.
        Assert.Equal({"Ana Gil", "Luis Paz"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) NoNulos(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub ImportaArticulosYTarifasDeTeleventa()
        Preparar()
        Dim c = "C" & M & "T"
        CampanaLista(c, "LT" & M)
        ' The file is written directly into FicherosImport, where the form looks for files to
        ' list.
        Hoja(MiRutaAplicacion & "FicherosImport/Articulos.xlsx", {New Object() {"Codigo", "Descripcion", "Venta"}, New Object() {"A" & M, "Artículo uno", 12.5}, New Object() {"B" & M, "Artículo dos", 3.0}})
        Dim t = Responder()
        Dim f As New frmImportTeleventa
        f.Show() : Application.DoEvents()
        ' Only Articulos.xlsx exists at this point, so index 0 picks it.
        f.cboFicheros.SelectedIndex = 0 : f.cboCampana.SelectedValue = c
        f.btnVerFichero.PerformClick()
        f.opcInsertar.Checked = True
        f.btnImportar.PerformClick()
        ' Tarifas.xlsx is written only after the articles are imported. The test then expects it
        ' at index 1 of the same combo.
        Hoja(MiRutaAplicacion & "FicherosImport/Tarifas.xlsx", {New Object() {"Cliente", "Articulo", "Precio", "Desde", "Hasta"}, New Object() {"C" & M, "A" & M, 11.0, #1/1/2026#, #12/31/2026#}})
        f.cboFicheros.SelectedIndex = 1 : f.btnVerFichero.PerformClick() : f.btnImportar.PerformClick()
        t.Stop() : f.Close()
        ' Reading Hasta back as the same Date shows the date-formatted cell was imported as a
        ' date.
        Assert.Equal(#12/31/2026#, CDate(ObtenerDatos("select Hasta from Tarifas where Articulo='A" & M & "'").Rows(0)(0)))
        Assert.Contains("Terminada la importación de 2", Aviso)
        ' 12.5 comes back unchanged, so the decimal price was not rounded or misread.
        Assert.Equal(12.5, CDbl(ObtenerDatos("select Venta from Articulos where Codigo='A" & M & "'").Rows(0)(0)))
        ' The single "_" wildcard matches both the A and B prefixes in front of M.
        Assert.Equal(2, N("select count(*) from Articulos where Codigo like '_" & M & "'"))
    End Sub

    ' Without a licence (demo mode, as on this machine) the activity export stays off; the query export works.
    <Fact>
    Public Sub ExportaConsultaACsvYXlsxYActividadNoEnDemo()
        Preparar()
        CampanaLista("C" & M & "Q", "L" & M & "Q")
        Dim t = Responder()
        Dim f As New frmExportarActividad
        f.Show() : Application.DoEvents()
        ' Asserting demo mode first makes a licensed machine fail here, rather than on the button
        ' check that follows.
        Assert.True(vvvModoDemo)
        Assert.False(f.btnExportar.Enabled)
        f.Close()
        ' strConsulta is set before Show, so the query is in place when the form loads.
        Dim q As New frmExportarConsulta With {.strConsulta = "select Codigo, Descripcion from ListasT where Codigo='L" & M & "Q'"}
        q.Show() : Application.DoEvents()
        ' CSV and XLSX are on and XLS is off. The name has no extension: the asserts expect "q"&M
        ' with .txt and .xlsx under Export.
        q.chkCSV.Checked = True : q.chkXLS.Checked = False : q.chkXLSX.Checked = True : q.txtHoja.Text = "Listas" : q.txtDelimitador.Text = ";" : q.txtFichero.Text = "q" & M
        q.btnExportar.PerformClick()
        t.Stop()
        Assert.Contains("Nº Registros afectados: 1", Aviso)
        ' Each field is wrapped in double quotes and fields are joined by ";". Last() skips any
        ' header line and takes the single data row.
        Assert.Equal("""L" & M & "Q"";""Lista L" & M & "Q""", IO.File.ReadAllLines(MiRutaAplicacion & "Export/q" & M & ".txt").Last())
        Using p As New ExcelPackage(New IO.FileInfo(MiRutaAplicacion & "Export/q" & M & ".xlsx"))
            Dim w = p.Workbook.Worksheets("Listas")
            ' Row 1 holds the column name and row 2 the value.
            Assert.Equal({"Codigo", "L" & M & "Q"}, {CStr(w.Cells(1, 1).Value), CStr(w.Cells(2, 1).Value)})
        End Using
    End Sub

    ' A quote inside a text and a decimal comma under a comma delimiter stay inside their own field.
    <Fact>
    Public Sub ExportaConsultaACsvConComillasYComaDecimal()
        Preparar()
        ' The current culture is kept so it can be put back; es-ES makes 1.5 format as "1,5".
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Dim t = Responder()
        ' The doubled quotes are VB escapes, so the SQL literal, and thus the exported value,
        ' contains Pack "Oro" with real double quotes.
        Dim q As New frmExportarConsulta With {.strConsulta = "select 'P1' as Codigo, 'Pack ""Oro""' as Nombre, 1.5 as Precio"}
        q.Show() : Application.DoEvents()
        q.chkCSV.Checked = True : q.chkXLS.Checked = False : q.chkXLSX.Checked = False : q.txtDelimitador.Text = "," : q.txtFichero.Text = "c" & M
        q.btnExportar.PerformClick()
        t.Stop()
        ' The culture is restored before the assert, so a failing assert does not leave es-ES on
        ' this thread.
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        ' The quotes inside the value are doubled, giving "Pack ""Oro""". The comma in 1,5 sits
        ' inside quotes, so it is not read as a delimiter.
        Assert.Equal("""P1"",""Pack """"Oro"""""",""1,5""", IO.File.ReadAllLines(MiRutaAplicacion & "Export/c" & M & ".txt").Last())
    End Sub
End Class
