Imports System.IO


Namespace Dialer
''' <summary>
''' Starts an external softphone program to place or end calls; which branch runs depends on the
''' shared setting vvvDialerTipo, not on the Centratita property.
''' </summary>
Public Class clsDialer
    ''' <summary>
    ''' Shared, so every instance's NTelefono reads and writes one number, and the shared Colgar
    ''' puts that same number into its hang-up command.
    ''' </summary>
    Private Shared vNumero As String
    Private vCentralita As String
    '
    Dim ColLID = 1
    Dim ColStatus = 2
    Dim ColDirect = 3
    Dim colCallerID = 4
    Dim ColCalledID = 5


    Dim AnnahmeID As Long = 0
    Dim BelegteKanele As Byte
    Private _IDLlamada As Int64 = 0
    Public Property NTelefono() As String
        Get
            Return vNumero
        End Get
        Set(ByVal value As String)
            vNumero = value
        End Set
    End Property
    Public Property Centratita() As String
        Get
            Return vCentralita
        End Get
        Set(ByVal value As String)
            vCentralita = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes strConexion, which is declared outside this class and is not a field of it.
    ''' </summary>
    Public Property Conexion() As String
        Get
            Return strConexion
        End Get
        Set(ByVal value As String)
            strConexion = value
        End Set
    End Property
    ''' <summary>
    ''' Ends the current call. The ByRef argument is overwritten with the dialer name chosen below,
    ''' so the caller's value is ignored and comes back changed. Any exception is shown in a message
    ''' box.
    ''' </summary>
    Public Shared Sub Colgar(ByRef vCentralita As String)
        Try
            ' ZP3 and ZP5 pick names that no Case below matches, so they fall to Case Else and do
            ' nothing; every other type uses the Phoner branch.
            If vvvDialerTipo = "ZP3" Then
                vCentralita = "Zoiper3"
            ElseIf vvvDialerTipo = "ZP5" Then
                vCentralita = "Zoiper5"
            Else
                vCentralita = "Phoner"
            End If
            Select Case vCentralita
                Case "Dialer"
                Case "3CX"
                Case "Asterisk"
                Case "Panasonic"
                Case "Phoner"
                    Dim vRuta = vvvDialerRuta
                    ' Exit Sub here also skips the reset of vvvIDLLamada at the end.
                    If Not File.Exists(vRuta) Then Exit Sub
                    Dim vPSD As New ProcessStartInfo(vRuta)
                    If vvvDialerHang <> "" Then
                        Dim vDialerHang$
                        ' The <Nº> placeholder is replaced by the shared number, e.g. "-hangup
                        ' <Nº>" with 600123 becomes "-hangup 600123". Without the placeholder the
                        ' command is passed unchanged, while dialing appends the number.
                        If vvvDialerHang.IndexOf("<Nº>") >= 0 Then
                            vDialerHang = vvvDialerHang.Replace("<Nº>", vNumero)
                        Else
                            vDialerHang = vvvDialerHang
                        End If
                        ' Reuses the shared vvvDialerPSD, so its FileName and Arguments stay set
                        ' to the hang-up command for whoever uses it next.
                        vvvDialerPSD.FileName = vvvDialerRuta
                        vvvDialerPSD.Arguments = vDialerHang
                        vvvDialerPSD.WindowStyle = ProcessWindowStyle.Normal
                        ' WaitForInputIdle blocks until the new process is ready for input; if
                        ' that process has no message loop it throws, and the Catch reports it.
                        Dim vPID As Boolean = (Process.Start(vvvDialerPSD)).WaitForInputIdle
                        If Not IsNothing(vvvDialerProcess) Then vvvIDLLamada = NoNulos(vvvDialerProcess.Id)
                    End If
                ' PhonerL and PhonerP both use the portable hang-up with its fixed path rather
                ' than vvvDialerRuta.
                Case "PhonerL"
                    ColgarPhonerLite()
                Case "PhonerP"
                    ColgarPhonerLite()
                Case Else
            End Select
            ' Clears the shared call id after every branch that reaches here, so the hung-up call
            ' no longer counts as current.
            vvvIDLLamada = 0
        Catch x As Exception
            MsgBox(x.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the portable Phoner Lite with the hangup: action; a missing executable is reported and
    ''' nothing is started.
    ''' </summary>
    Public Shared Sub ColgarPhonerLite()
        Try
            Dim vRuta$ = "M:\PhonerPortable\PhonerLitePortable.exe"
            If Not File.Exists(vRuta) Then
                MsgBox("No se encuentra " + vRuta)
                Exit Sub
            End If

            Dim accion$ = "hangup:"
            Dim vPSD As New ProcessStartInfo(vRuta)
            vPSD.Arguments = accion
            vPSD.WindowStyle = ProcessWindowStyle.Normal
            Dim vPSDProcess = Process.Start(vPSD)
            Dim vPhonerID% = vPSDProcess.Id
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cleans the number, picks the dialer from vvvDialerTipo and returns the call id: 0 means
    ''' nothing was dialed and -1 an exception. vNumero and vCentralita are ByRef, so the caller's
    ''' variables receive the cleaned number and the chosen dialer name.
    ''' </summary>
    Public Function Llamar(ByRef vNumero As String, ByRef vOperador As String, ByRef vAplicacion As String, ByRef vCentralita As String) As Int64
        vvvAplicacion = vAplicacion
        If vNumero = "" Then Return 0
        Dim vNumero2$ = ""
        Dim ch$
        ' Keeps only digits and the characters + * ( ) , and drops spaces, dashes and letters;
        ' e.g. "+34 600-12-34" becomes "+346001234". Mid is 1-based, hence 1 To Length.
        For i = 1 To vNumero.Length
            ch = Mid(vNumero, i, 1)
            Select Case ch
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                Case "+"
                Case "*"
                Case "("
                Case ")"
                Case ","
                Case Else
                    Continue For
            End Select
            vNumero2 &= ch
        Next
        vNumero = vNumero2
        ' A number with no allowed characters, such as "abc", returns 0 before any program is
        ' started.
        If vNumero = "" Then Return 0

        ' Same mapping as in Colgar: ZP3 and ZP5 reach Case Else and return 0, and all other types
        ' dial through Phoner.
        If vvvDialerTipo = "ZP3" Then
            vCentralita = "Zoiper3"
        ElseIf vvvDialerTipo = "ZP5" Then
            vCentralita = "Zoiper5"
        Else
            vCentralita = "Phoner"
        End If

        Try
            Select Case vCentralita
                Case "Dialer"
                Case "3CX"
                    Dim vExtension$, vPIN$
                    ' Apostrophes in the operator code are doubled for the SQL literal. Only the
                    ' first row is used, and finding no row throws, which returns -1.
                    Dim vDtOperador = ObtenerDatos("select * From colaboradores where Codigo='" & Replace(vOperador, "'", "''") & "'")
                    vExtension = NoNulos(vDtOperador.Rows(0)("Extension"))
                    vPIN = NoNulos(vDtOperador.Rows(0)("PIN"))
                    Dim vQueLo2 As New frm3cxLlamar
                    vQueLo2.Llamada3CX(vNumero, vOperador, vExtension, vPIN)
                Case "Asterisk"
                Case "Panasonic"
                Case "Phoner"
                    Return MarcarPhoner(vNumero)
                Case "PhonerL"
                    Return MarcarPhonerPortable(vNumero)
                Case "PhonerP"
                    Return MarcarPhonerPortable(vNumero)
                Case Else
            End Select
            ' Reached by the branches that start nothing.
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Starts the configured dialer with the dial command and returns the shared call id, or 0 when
    ''' the program is missing or starting fails.
    ''' </summary>
    Private Function MarcarPhoner(ByRef vNumero As String) As Int64
        Try
            Dim vRuta = vvvDialerRuta
            If Not File.Exists(vRuta) Then
                MsgBox("No se encuentra el Phoner")
                Return 0
            End If
            Dim vDialerDial$
            ' With the <Nº> placeholder the number replaces it; otherwise the number is appended
            ' after a space, e.g. "-dial" and 600123 give "-dial 600123".
            If vvvDialerDial.IndexOf("<Nº>") >= 0 Then
                vDialerDial = vvvDialerDial.Replace("<Nº>", vNumero)
            Else
                vDialerDial = vvvDialerDial & " " & vNumero
            End If
            vvvDialerPSD.FileName = vvvDialerRuta
            vvvDialerPSD.Arguments = vDialerDial
            vvvDialerPSD.WindowStyle = ProcessWindowStyle.Normal
            ' Only the first started process is kept in vvvDialerProcess; later calls start a new
            ' process, but the id returned below stays that first process's id.
            If IsNothing(vvvDialerProcess) Then
                vvvDialerProcess = Process.Start(vvvDialerPSD)
            Else
                Process.Start(vvvDialerPSD)
            End If
            vvvIDLLamada = vvvDialerProcess.Id
        Catch ex As Exception
            vvvIDLLamada = 0
            MsgBox(ex.Message)
        End Try
        Return vvvIDLLamada
    End Function
    ''' <summary>
    ''' Passes callto: plus the number to the portable Phoner Lite. The function has no Return, so
    ''' it yields the Int64 default 0 on every path.
    ''' </summary>
    Private Function MarcarPhonerPortable(ByRef vNumero As String) As Int64
        Try
            Dim vRuta$ = "M:\PhonerPortable\PhonerLitePortable.exe"
            If Not File.Exists(vRuta) Then
                MsgBox("No se encuentra " + vRuta)
                Exit Function
            End If

            Dim accion$ = "callto:" & vNumero
            Dim vPSD As New ProcessStartInfo(vRuta)
            vPSD.Arguments = accion
            vPSD.WindowStyle = ProcessWindowStyle.Normal
            Dim vPSDProcess = Process.Start(vPSD)
            Dim vPhonerID% = vPSDProcess.Id
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
