Imports Microsoft.Win32
''' <summary>Makes the WebBrowser control of this program render as IE11 (FEATURE_BROWSER_EMULATION key, Windows only).</summary>
Public Class WBEmulator
    Public Shared Sub SetBrowserEmulationVersion()
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub
        Try
            Using k = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION")
                k.SetValue(IO.Path.GetFileName(Application.ExecutablePath), 11001, RegistryValueKind.DWord)
            End Using
        Catch ex As Exception
            GrabarLog("WBEmulator", "SetBrowserEmulationVersion", ex.Message)
        End Try
    End Sub
End Class
