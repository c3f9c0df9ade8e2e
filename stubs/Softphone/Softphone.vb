' Stand-in for the softphone executable that clsDialer starts (Phoner: "<path> CONNECT <number>" / "DISCONNECT"):
' no telephone line here, so each command is appended, with the time, to softphone.log beside this program.
Module Softphone
    Sub Main(args As String())
        Dim log As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "softphone.log")
        IO.File.AppendAllText(log, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & String.Join(" ", args) & Environment.NewLine)
        Console.WriteLine(String.Join(" ", args))
    End Sub
End Module
