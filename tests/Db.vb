' Points the program's connection (strConexion, built by its own ComponeConexion) at the SQL Server stand-in that .ci/run starts.
<Assembly: Xunit.TestCollectionOrderer("NorviNor.CRM.Tests.PorNombre", "NorviNorCRM.Tests")>
<Assembly: Xunit.TestCaseOrderer("NorviNor.CRM.Tests.PorNombre", "NorviNorCRM.Tests")>
Public Module Db
    <ThreadStatic> Private Guardia As System.Windows.Forms.Timer
    <ThreadStatic> Private Vistas As List(Of System.Windows.Forms.Form)

    Public Sub Conectar()
        Dim puerto As String = If(Environment.GetEnvironmentVariable("NORVINOR_SQL_PORT"), "14330")
        strConexion = ComponeConexion("1", "127.0.0.1", "CRM", "sa", "x", puerto)
        Vigilar()
    End Sub

    ' A message box that no test answers would stop the whole run: one still open at two ticks (3 to 6 seconds) is closed and named on the console.
    Private Sub Vigilar()
        If Guardia IsNot Nothing Then Return
        Guardia = New System.Windows.Forms.Timer With {.Interval = 3000} : Vistas = New List(Of System.Windows.Forms.Form)
        AddHandler Guardia.Tick, Sub()
                                     For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToArray()
                                         If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") AndAlso Not Vistas.Contains(f) Then
                                             Vistas.Add(f)
                                         ElseIf f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                                             Console.Error.WriteLine("message box closed: " & f.Text & " " & String.Join(" ", f.Controls.Cast(Of System.Windows.Forms.Control).Select(Function(c) c.Text)))
                                             f.DialogResult = System.Windows.Forms.DialogResult.OK
                                         End If
                                     Next
                                 End Sub
        Guardia.Start()
    End Sub
End Module
' xunit's default order follows a hash of the assembly's path, so a clean clone elsewhere ran the tests in another order: classes and their tests run by name instead.
Public Class PorNombre
    Implements Xunit.ITestCollectionOrderer, Xunit.Sdk.ITestCaseOrderer
    Public Function OrderTestCollections(c As IEnumerable(Of Xunit.Abstractions.ITestCollection)) As IEnumerable(Of Xunit.Abstractions.ITestCollection) Implements Xunit.ITestCollectionOrderer.OrderTestCollections
        Return c.OrderBy(Function(x) x.DisplayName, StringComparer.Ordinal)
    End Function
    Public Function OrderTestCases(Of T As Xunit.Abstractions.ITestCase)(c As IEnumerable(Of T)) As IEnumerable(Of T) Implements Xunit.Sdk.ITestCaseOrderer.OrderTestCases
        Return c.OrderBy(Function(x) x.TestMethod.Method.Name, StringComparer.Ordinal)
    End Function
End Class
