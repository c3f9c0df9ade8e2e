' Stand-in for the official Robinson list's command-line client (slr-client-cli-win.exe) that frmRobinsonOficial runs:
' "inputCsv=F outputFolder=D channel=C key=K secret=S". The service can't be had, so each "id","value" line of F is
' looked up in lista-robinson.txt beside this program (one phone, e-mail or NIF a line) and the answer goes to
' D\<name of F>_success.csv: id,value,positive (1/0),channel,signature.
Module LRClient
    Function Main(args As String()) As Integer
        Dim a As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each s In args
            Dim i = s.IndexOf("="c)
            If i > 0 Then a(s.Substring(0, i)) = s.Substring(i + 1)
        Next
        If Not a.ContainsKey("inputCsv") OrElse Not a.ContainsKey("outputFolder") OrElse Not IO.File.Exists(a("inputCsv")) Then
            Console.WriteLine("uso: slr-client-cli-win inputCsv=FICHERO outputFolder=CARPETA channel=CANAL key=CLAVE secret=SECRETO")
            Return 1
        End If
        ' Started by Mono from "...\LR\slr-client-cli-win.exe", its folder is found past the backslash.
        Dim listaF = IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, IO.Path.DirectorySeparatorChar)), "lista-robinson.txt")
        Dim lista As New HashSet(Of String)(If(IO.File.Exists(listaF), IO.File.ReadAllLines(listaF), New String() {}).Select(Function(x) x.Trim.ToUpper))
        Dim canal = If(a.ContainsKey("channel"), a("channel"), "")
        Dim salida As New List(Of String) From {"id,value,positive,channel,signature"}
        Using sha = Security.Cryptography.SHA256.Create()
            For Each l In IO.File.ReadAllLines(a("inputCsv"), Text.Encoding.UTF8)
                Dim c = l.Split(","c).Select(Function(x) x.Trim.Trim(""""c)).ToArray()
                If c.Length < 2 Then Continue For
                Dim firma = BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(c(0) & c(1) & canal & DateTime.UtcNow.ToString("o")))).Replace("-", "")
                salida.Add(String.Join(",", c(0), c(1), If(lista.Contains(c(1).ToUpper), "1", "0"), canal, firma))
            Next
        End Using
        IO.Directory.CreateDirectory(a("outputFolder"))
        IO.File.WriteAllLines(IO.Path.Combine(a("outputFolder"), IO.Path.GetFileNameWithoutExtension(a("inputCsv")) & "_success.csv"), salida, Text.Encoding.UTF8)
        Console.WriteLine("{0} consultados", salida.Count - 1)
        Return 0
    End Function
End Module
