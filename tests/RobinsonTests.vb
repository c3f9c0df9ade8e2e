Imports System.IO

Public Class RobinsonTests
    <Fact>
    Public Sub Official_list_check_marks_the_numbers_the_stand_in_lists()
        Db.Conectar()
        ' The campaign code is unique per run, and the digits after its "R" are reused to build
        ' phone numbers, so the list file and the contacts share one number without fixed test
        ' data.
        Dim c As String = "R" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The application and destination folders lie under a path with a space, as an install folder often does.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "Robinson " & c) & "/"
        Directory.CreateDirectory(dir & "LR")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "slr-client-cli-win.exe"), dir & "LR/slr-client-cli-win.exe")
        ' The list file holds only contact 1's number ("6" + digits + "1"), so only that contact
        ' should come back marked.
        File.WriteAllText(dir & "LR/lista-robinson.txt", "6" & c.Substring(1) & "1" & vbLf)
        MiRutaAplicacion = dir
        ' Deleting the stored LRConfig row means the form starts with no saved configuration from
        ' an earlier run.
        EjecutaBD("DELETE FROM Parametrica WHERE Clave='LRConfig'", False)
        ' The two contacts' phones differ only in the last digit, so a partial match would mark
        ' both.
        EjecutaBD(String.Format("INSERT INTO ListaTrabajo (Campana,Lista,ContactoTipo,ContactoID,Telefono1) VALUES ('{0}','L1','C',1,'6{1}1'),('{0}','L1','C',2,'6{1}2')", c, c.Substring(1)), False)
        Dim f As New frmRobinsonOficial With {.Campana = c, .Lista = "L1"}
        f.Show()
        f.txtAPI.Text = "clave" : f.txtSecret.Text = "secreto" : f.cboTipo.Text = "Teléfono"
        ' The destination is typed into its box (a partial path on the way) and the box is left for Guardar.
        f.txtRutaDestino.Focus()
        f.txtRutaDestino.Text = dir & "dest" : f.txtRutaDestino.Text = dir & "destino"
        ' Typing an intermediate path must not create that folder; only the final value should
        ' matter.
        Assert.False(Directory.Exists(dir & "dest"))
        f.btnGuardar.Focus()
        f.btnGuardar.PerformClick()
        f.Close()
        ' A fresh form is opened so the check runs on what Guardar saved, not on the first form's
        ' text boxes.
        f = New frmRobinsonOficial With {.Campana = c, .Lista = "L1"}
        f.Show()
        f.btnLRPrepararFichero.PerformClick()
        Dim t As New Timer With {.Interval = 200}
        ' Every 200 ms the timer looks for an open message box, answers it Yes, and stops itself,
        ' so it must be restarted for each later box.
        AddHandler t.Tick, Sub()
                               Dim m = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name.Contains("MessageBox"))
                               If m IsNot Nothing Then t.Stop() : m.DialogResult = DialogResult.Yes
                           End Sub
        t.Start()
        f.btnLRIniciarComprobacion.PerformClick()
        Dim hasta = Now.AddSeconds(30)
        ' Actualizar becoming enabled marks the end of the check; DoEvents keeps the message loop
        ' and the timer running while waiting, for at most 30 seconds.
        While Not f.btnLRActualizar.Enabled AndAlso Now < hasta
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        t.Start() ' answers the box Actualizar shows when it finds no results
        f.btnLRActualizar.PerformClick()
        Dim dt = ObtenerDatos("SELECT Robinson,LRFirma FROM ListaTrabajo WHERE Campana='" & c & "' ORDER BY ContactoID")
        ' Rows are ordered by ContactoID, so the expected flags read contact 1 then contact 2.
        Assert.Equal({True, False}, dt.Rows.Cast(Of DataRow).Select(Function(r) CBool(r("Robinson"))).ToArray)
        ' Every row gets a 64-character LRFirma, whether it was on the list or not.
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(64, NoNulos(r("LRFirma")).Length))
        ' A client that cannot be started reports no finish from the earlier run's process.
        File.WriteAllText(dir & "LR/slr-client-cli-win.exe", "no es un programa")
        Dim antes = f.lblEstado.Text
        f.btnLRIniciarComprobacion.PerformClick()
        hasta = Now.AddSeconds(2)
        While Now < hasta
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        ' After two seconds the status label must still show what it showed before the failed
        ' start.
        Assert.Equal(antes, f.lblEstado.Text)
        f.Close()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub Preparing_with_no_query_type_chosen_prepares_no_file()
        Db.Conectar()
        Dim c As String = "R" & DateTime.Now.Ticks.ToString().Substring(10)
        Dim dir As String = Path.Combine(Path.GetTempPath(), c) & "/"
        Directory.CreateDirectory(dir & "destino")
        MiRutaAplicacion = dir
        EjecutaBD("DELETE FROM Parametrica WHERE Clave='LRConfig'", False)
        EjecutaBD(String.Format("INSERT INTO ListaTrabajo (Campana,Lista,ContactoTipo,ContactoID,Telefono1) VALUES ('{0}','L1','C',1,'6{1}1')", c, c.Substring(1)), False)
        Dim f As New frmRobinsonOficial With {.Campana = c, .Lista = "L1"}
        f.Show()
        f.txtRutaDestino.Text = dir & "destino"
        f.btnLRPrepararFichero.PerformClick()
        ' No query type is chosen in cboTipo, so preparing must leave the start button disabled.
        Assert.False(f.btnLRIniciarComprobacion.Enabled)
        f.Close()
        Directory.Delete(dir, True)
    End Sub
End Class
