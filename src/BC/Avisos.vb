' Shared helpers that show a message box with an exclamation or information icon; InfoAplicaction
' needs no caption because it builds one from the application's product name, " v." and product
' version.
Imports System.Windows.Forms
Namespace BC

Public Class Avisos
    Public Shared Sub Exclamacion(s As String, t As String)
        MsgBox(s, vbExclamation, t)
    End Sub

    Public Shared Sub Info(s As String, t As String)
        MsgBox(s, vbInformation, t)
    End Sub

    Public Shared Sub InfoAplicaction(s As String)
        MsgBox(s, vbInformation,
                    String.Format("{0} v.{1}",
                        Application.ProductName,
                        Application.ProductVersion
                         )
            )
    End Sub
End Class

End Namespace
