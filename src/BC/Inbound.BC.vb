' Wraps contact lookup and call updates in the data layer, keeps a plain-text trail of each call's
' state, and keeps one shared number that counts open call pop-ups. ChangeCallState with "NC"
' stores the call id in a file named after the phone number and appends a line to the day's
' summary log. Any later code for the same phone reads that id back, logs it and returns it.
' NewCallInWindow and CloseCallInWindow raise and lower the counter, and SETCallInWindow turns the
' raised value into a screen slot for the form.
Imports NorviNor.CRM.DAO
Imports NorviNor.CRM.DTO

Namespace BC
''' <summary>
''' Inbound call handling. It keeps per-day text logs under c:\norvinor\CiTInbound\ and a shared
''' counter file that decides where each call pop-up goes on screen.
''' </summary>
Public Class Inbound
    Public Shared Function LeerContacto(ByVal Telefono As String) As DataTable
        Dim dta As DataTable = DAOContactos.GetByTelefono(Telefono)
        Return dta
    End Function
    Public Shared Function NewCall(_function As String, _Telefono As String, _direccion As String, _status As String,
                                   _ContactoID As Long, _ContactoTipo As String, _nombre As String, _campana As String,
                                   _lista As String, _operador As String, _accion As String, _resultado As String) As DTOResult
        ' Any exception from the data layer is swallowed here, so callers get Nothing instead of a
        ' DTOResult and must check for it.
        Try
            Dim res As DTOResult = DAOLlamadas.CRUD_UpdateCall(_function, _Telefono, _direccion, _status, _ContactoID, _ContactoTipo, _nombre, _campana, _lista, _operador, _accion, _resultado)
            Return res

        Catch ex As Exception
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Returns -1 after registering a new call, the stored call id for other function codes, and 0
    ''' on any failure, including a missing per-phone file.
    ''' </summary>
    Public Shared Function ChangeCallState(_Telefono As String, _function As String, _idllamada As Long, _idaccion As Long,
                                           _idLista As Long, _contactoid As Long, _contactotipo As String) As Long
        Dim fileResume As IO.StreamWriter = Nothing
        Try
            Dim dirFile As String
            Dim elFichero As String
            dirFile = "c:\norvinor\CiTInbound\"
            If Not compruebaDirectorio(dirFile) Then MkDir(dirFile)
            ' Files live in a folder per day, so a non-"NC" code finds its per-phone file only on
            ' the same day as that phone's "NC".
            elFichero = dirFile & Format(Now(), "yyyyMMdd") & "\"
            If Not compruebaDirectorio(elFichero) Then MkDir(elFichero)

            Dim fileSummary As String
            fileSummary = elFichero & String.Format("Calls.log")
            elFichero = elFichero & String.Format("{0}.log", _Telefono)
            ' The summary log is opened in append mode because both paths write one line to it.
            ' Each line reads timestamp|phone|function|call id|action id|list id|contact
            ' id|contact type, and end-of-call lines put zeros in the last fields.
            fileResume = New IO.StreamWriter(fileSummary, True, System.Text.Encoding.Default)
            Dim fs As IO.StreamWriter

            Select Case _function
                Case "NC" 'New call
                    'Crear un fichero para la llamada, grabando su número en el mismo
                    If IO.File.Exists(elFichero) Then IO.File.Delete(elFichero)
                    ' This writer appends, so without the delete above a second "NC" for the same
                    ' phone would leave 12 then 34 reading back as 1234.
                    fs = New IO.StreamWriter(elFichero, True, System.Text.Encoding.Default)
                    fs.Write(_idllamada)
                    fs.Close()
                    fs.Dispose()

                    'Registrar la llamada al completo
                    fileResume.Write(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "|" & _Telefono & "|" & _function & "|" & _
                                                _idllamada.ToString & "|" & _idaccion.ToString & "|" & _idLista.ToString & "|" & _contactoid.ToString & "|" & _contactotipo & vbCrLf)
                    fileResume.Close()
                    fileResume.Dispose()
                    Return -1
                Case Else 'Fin de llamada  -  NF - llamada fuera de lista - 
            End Select

            Dim demoValue As Long = 0
            ' A missing per-phone file throws here, so control goes to the catch, which logs the
            ' error and returns 0.
            Dim sr As New IO.StreamReader(elFichero)
            Dim hr As String = ""
            hr = sr.ReadLine
            If hr IsNot Nothing Then
                Long.TryParse(hr, demoValue)
            End If
            sr.Close()

            fileResume.Write(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "|" & _Telefono & "|" & _function & "|" & _
                             demoValue & "|0|0|0|" & vbCrLf)
            fileResume.Close()
            fileResume.Dispose()
            Return demoValue
        Catch ex As Exception
            If fileResume IsNot Nothing Then fileResume.Dispose()
            GrabarLog("Inbound.BC", "ChangeCallState", ex.Message)
            Return 0
        End Try
    End Function

    Public Shared Function FileCallsInWindow() As String
        Dim dirFile As String
        dirFile = "c:\norvinor\CiTInbound\"
        If Not compruebaDirectorio(dirFile) Then MkDir(dirFile)
        dirFile = dirFile & "CallsInWindow.dat"
        Return dirFile
    End Function
    Public Shared Function LoadFileCallsInWindow() As Long
        Dim filename As String
        filename = FileCallsInWindow()
        Dim res As Long = 0
        ' A missing file, or a blank or non-numeric first line, gives 0.
        If compruebaFichero(filename) Then
            Dim fResume As New IO.StreamReader(filename, System.Text.Encoding.Default)

            Dim hr As String
            hr = fResume.ReadLine
            fResume.Close()
            fResume.Dispose()
            If IsNumeric(hr) Then
                Long.TryParse(hr, res)
            End If
        End If
        Return res
    End Function
    ''' <summary>
    ''' Overwrites the file, so it holds one number. Nothing is assigned to the result, so callers
    ''' receive 0.
    ''' </summary>
    Public Shared Function SaveFileCallsInWindow(_CallNumber As Long) As Long
        Dim filename As String
        filename = FileCallsInWindow()
        Dim fsaveResume As New IO.StreamWriter(filename, False, System.Text.Encoding.Default)
        fsaveResume.Write(_CallNumber.ToString)
        fsaveResume.Close()
        fsaveResume.Dispose()

    End Function
    Public Shared Function NewCallInWindow(_Telefono As String) As Long
        Dim CallNum As Long
        CallNum = LoadFileCallsInWindow()
        CallNum = CallNum + 1
        Dim X As String
        X = SaveFileCallsInWindow(CallNum)
        Return CallNum

    End Function

    Public Shared Function SETCallInWindow(CallNumber As Long, ByRef frm As Form) As Long
        Dim Screens As Screen
        Screens = Screen.PrimaryScreen
        Dim PantallaAnchura As Long
        Dim PantallaAltura As Long
        Dim FormAnchura As Long
        Dim FormAltura As Long

        PantallaAnchura = Screens.Bounds.Width
        PantallaAltura = Screens.Bounds.Height
        FormAnchura = frm.Width
        FormAltura = frm.Height

        Dim VerticalMax As Long
        Dim Division As Long
        Dim Division2 As Long
        Dim horizontal As Long
        ' The Double quotient is rounded to Long: a 1080-high screen and a 200-high form give
        ' 980/210 = 4.67, stored as 5 slots per column. CallNumber 7 then gives Division =
        ' Ceiling(7/5) = 2 and vertical = 7 - 5 = 2, which is the second row of the second column
        ' from the right.
        VerticalMax = (PantallaAltura - 100) / (FormAltura + 10)
        Division2 = (PantallaAnchura - 100) / (FormAnchura + 10)
        Division = Math.Ceiling(CallNumber / VerticalMax) : horizontal = CallNumber Mod VerticalMax
        Dim vertical As Long
        vertical = CallNumber
        If (vertical > VerticalMax) Then
            vertical = CallNumber - ((Division - 1) * VerticalMax)
        End If
        ' Counts of zero or below, left when closes outnumber opens, end up with Division 1 and
        ' vertical 1, the top-right slot.
        If vertical < 1 Then vertical = 1
        If vertical > VerticalMax Then vertical = VerticalMax
        If Division <= 0 Then Division = 1

        frm.Top = (vertical - 1) * FormAltura
        frm.Left = PantallaAnchura - FormAnchura * Division
        frm.Show()
        frm.BringToFront()
        ' After Show, these pull the form back when many columns push it off-screen. For example,
        ' Division 7 with 300-wide forms on a 1920-wide screen gives Left -180, which is reset to
        ' 10.
        If frm.Top < 0 Then frm.Top = 10
        If frm.Left < 0 Then frm.Left = 10

    End Function

    Public Shared Function CallStatusChange(funcion As String, idllamada As Long) As DTOResult
        Dim llamada As New DTOLlamada()
        llamada.operacion = funcion
        llamada.idllamada = idllamada

        Return DAOLlamadas.Llamadas_UpdateStatus(llamada)
    End Function

    ''' <summary>
    ''' Mirror of NewCallInWindow: subtracts one, with no floor at zero.
    ''' </summary>
    Public Shared Function CloseCallInWindow(PosPantalla) As Long
        Dim CallNum As Long
        CallNum = LoadFileCallsInWindow()
        CallNum = CallNum - 1
        Dim X As String
        X = SaveFileCallsInWindow(CallNum)
        Return CallNum

    End Function



End Class
End Namespace
