' Collects shared helpers for the business layer. They cover a database backup into a year, month
' and day folder tree, and saving and restoring DataGridView column widths through stored
' application settings. Other routines tidy, check and format numbers, times and dates typed by
' users. LeerAnchoColumnasGrid and GuardarAnchoColumnasGrid cooperate through the grid's Tag,
' which marks a restore in progress so that saving is skipped. DameSiguienteDiaHabil has two
' modes, chosen by a flag in the import service's argument string.
Imports NorviNor.CRM.DAO

Namespace BC
Public Class Utils
    Public Shared Sub BackupBBDD()
        Try
            Dim BackDir As String
            ' The backup folder comes from the "FolderBackupDDBB" parameter; an empty value falls
            ' back to a fixed default folder.
            BackDir = NoNulos(Base.LeeParametro("FolderBackupDDBB", "S").ToString())
            If BackDir.Length = 0 Then BackDir = "C:\CDBackup\"
            ' Adds year, month and day one level at a time, creating each if missing, so the path
            ' ends in yyyy\MM\dd\.
            BackDir = BackDir & Now.ToString("yyyy") & "\"
            If Not compruebaDirectorio(BackDir) Then MkDir(BackDir)
            BackDir = BackDir & Now.ToString("MM") & "\"
            If Not compruebaDirectorio(BackDir) Then MkDir(BackDir)
            BackDir = BackDir & Now.ToString("dd") & "\"
            If Not compruebaDirectorio(BackDir) Then MkDir(BackDir)

            ' The file is named after the database with the time as HHmmss. The description
            ' carries the full date and time for the backup record.
            BackDir = BackDir & vvvBD & "_" & Now.ToString("HHmmss") & ".bak"
            Dim descr As String = "BACKUP_" & vvvBD & "_" & Now.ToString("yyyyMMdd HHmmss")
            DAOUtils.BackupDDBB(BackDir, descr)

        Catch ex As Exception
            ' Failures are only logged, so callers get no sign that the backup did not run.
            GrabarLog("NorviNor.CRM.BC.Utils", "BackupBBDD", ex.Message)
        End Try

    End Sub

    Public Shared Sub GuardarAnchoColumnasGrid(_formulario As String, ByRef grid As DataGridView)
        Try
            ' A Tag of "." means LeerAnchoColumnasGrid is applying stored widths, so nothing is
            ' saved during a restore.
            If grid.Tag = "." Then Return
            Dim iC As Integer
            For iC = 0 To grid.Columns.Count - 1
                ' The application name plus form is the settings app name, the grid name is the
                ' section and the column name is the key. Hidden columns keep whatever was stored
                ' before.
                If grid.Columns(iC).Visible Then SaveSetting(vvvAplicacion & "_" & _formulario, grid.Name, grid.Columns(iC).Name, grid.Columns(iC).Width.ToString)
            Next

        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "NorviNor.CRM.BC.Utils.GuardarAnchoColumnasGrid")
        End Try
    End Sub
    Public Shared Sub LeerAnchoColumnasGrid(_formulario As String, ByRef grid As DataGridView)
        Try
            ' The flag is raised before any width changes and cleared at the end. If an exception
            ' interrupts the loop, Tag stays "." and later saves for this grid are skipped.
            grid.Tag = "."
            Dim iC As Integer
            For iC = 0 To grid.Columns.Count - 1
                If grid.Columns(iC).Visible Then grid.Columns(iC).Width = GetSetting(vvvAplicacion & "_" & _formulario, grid.Name, grid.Columns(iC).Name, 100)
            Next
            grid.Tag = ""
        Catch ex As Exception
            Avisos.Exclamacion(ex.Message, "NorviNor.CRM.BC.Utils.LeerAnchoColumnasGrid")
        End Try

    End Sub

    ''' <summary>
    ''' Nothing or non-numeric input gives "". A negative decimals setting is reset to 0 in the
    ''' shared value itself, and grouping and sign follow the culture defaults.
    ''' </summary>
    Public Shared Function CantidadFMTTexto(_c) As String
        If IsNothing(_c) Then Return ""
        If Not IsNumeric(_c) Then Return ""
        If vvvDecimalesC < 0 Then vvvDecimalesC = 0
        Return FormatNumber(_c, vvvDecimalesC, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Function
    ''' <summary>
    ''' Expects text starting yyyy-MM-dd and returns it as dd/MM/yyyy. If the fifth character is not
    ''' a dash, the result stays Nothing and the IsDate check returns "".
    ''' </summary>
    Public Shared Function ConvierteFechaAMD(_f As String) As String
        If IsNothing(_f) Then Return ""
        If _f.Length < 10 Then Return ""
        Dim fechaRegreso As String
        Dim signo As String = Mid(_f, 5, 1)
        If signo = "-" Then
            fechaRegreso = _f.Substring(8, 2) & "/" & _f.Substring(5, 2) & "/" & _f.Substring(0, 4)
        End If
        If IsDate(fechaRegreso) Then
            Return fechaRegreso
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns _f moved to the next send day. With "/GALVOVEL" in the service arguments it uses the
    ''' paired day lists; otherwise it moves to the next weekday after _f.
    ''' </summary>
    Public Shared Function DameSiguienteDiaHabil(_f As Date, _diasllamada As String, _diasenvio As String) As Date
        Try
            If IsNothing(_diasllamada) Then Return Now
            If IsNothing(_diasenvio) Then Return Now
            If IsNothing(_f) Then Return Now

            ' In this mode the weekday comes from the current date, not from _f, and the resulting
            ' offset is then added to _f.
            If InStr(vvvArgServiceImport, "/GALVOVEL") <> 0 Then

                Dim culturaInvariante = System.Globalization.CultureInfo.InvariantCulture
                Dim numDiaSemana As Integer
                ' Numbers the days Monday 1 to Sunday 7, the values compared against the day
                ' lists.
                Select Case culturaInvariante.Calendar.GetDayOfWeek(Now)
                    Case DayOfWeek.Sunday
                        numDiaSemana = 7
                    Case DayOfWeek.Monday
                        numDiaSemana = 1
                    Case DayOfWeek.Tuesday
                        numDiaSemana = 2
                    Case DayOfWeek.Wednesday
                        numDiaSemana = 3
                    Case DayOfWeek.Thursday
                        numDiaSemana = 4
                    Case DayOfWeek.Friday
                        numDiaSemana = 5
                    Case DayOfWeek.Saturday
                        numDiaSemana = 6
                End Select

                Dim arLlamada() As String
                Dim arDiasEnvio() As String
                Dim iDayLlamada As Integer
                Dim iDayEnvio As Integer
                If _diasllamada.IndexOf(",") Then
                    arLlamada = Split(_diasllamada, ",")
                    arDiasEnvio = Split(_diasenvio, ",")
                Else
                    arLlamada = Split(_diasllamada, ",")
                    arDiasEnvio = Split(_diasenvio, ",")
                End If

                ' The lists pair by position: the i-th call day maps to the i-th send day. With
                ' call days "1,3,5", send days "2,4,1" and today Wednesday (3), iDayEnvio becomes
                ' 4. If several entries match today, the last one wins.
                iDayEnvio = 0
                If arLlamada.Length > 0 Then
                    For i As Integer = 0 To arLlamada.Length - 1
                        Integer.TryParse(arLlamada(i), iDayLlamada)
                        If iDayLlamada = numDiaSemana Then
                            If arDiasEnvio.Length > i Then
                                iDayEnvio = arDiasEnvio(i)
                            End If
                        End If
                    Next
                Else
                    Integer.TryParse(_diasenvio, iDayEnvio)
                End If
                ' When today isn't listed, this takes the first send day after today. If none is
                ' later and the last one is before today, it takes the first entry, in the next week.
                If iDayEnvio = 0 And arDiasEnvio.Length > 0 Then
                    For ie As Integer = 0 To arDiasEnvio.Length - 1
                        Integer.TryParse(arDiasEnvio(ie), iDayEnvio)
                        If iDayEnvio > numDiaSemana Then
                            Exit For
                        End If
                    Next
                    If iDayEnvio < numDiaSemana Then Integer.TryParse(arDiasEnvio(0), iDayEnvio)
                End If

                Dim sumarDiasEnvio As Integer
                sumarDiasEnvio = 0
                ' Gives the offset to the send day, wrapping into next week when that day has
                ' passed. Wednesday (3) to 4 adds 1. Friday (5) with send days "1,3" takes 1 from
                ' the fallback above and adds (7 - 5) + 1 = 3, landing on Monday. On Sunday the
                ' send day number is itself the offset.
                Select Case numDiaSemana
                    Case 1, 2, 3, 4, 5, 6
                        If numDiaSemana > iDayEnvio Then
                            sumarDiasEnvio = (7 - numDiaSemana) + iDayEnvio
                        Else
                            sumarDiasEnvio = iDayEnvio - numDiaSemana
                        End If
                    Case 7
                        sumarDiasEnvio = iDayEnvio
                    Case Else
                        sumarDiasEnvio = 0
                End Select
                If sumarDiasEnvio < 0 Then sumarDiasEnvio = 0
                _f = _f.AddDays(sumarDiasEnvio)
                Return _f
            End If

            ' Otherwise the Spanish day name of _f picks the jump. Monday to Thursday and Sunday
            ' move one day, Friday three and Saturday two, so Friday and Saturday both reach
            ' Monday.
            Dim cultureInfo2 As New Globalization.CultureInfo("Es-Es")
            Dim diaSemana As String
            diaSemana = cultureInfo2.DateTimeFormat.GetDayName(_f.DayOfWeek)
            Select Case Mid(diaSemana, 1, 2).ToUpper
                Case "LU", "MA", "MI", "JU", "DO"
                    Return _f.AddDays(1)
                Case "VI"
                    Return _f.AddDays(3)
                Case "SÁ"
                    Return _f.AddDays(2)
                Case Else
                    Return _f

            End Select
        Catch ex As Exception
            ' After the warning the function returns the current date, as the argument checks do.
            Avisos.Exclamacion("Error Catch:" & ex.Message, "Obtener Siguiente hábil")
            Return Now
        End Try

    End Function
    ''' <summary>
    ''' Returns "44:44" as the marker for invalid input. Up to two characters is read as an hour:
    ''' "9" gives "09:00", while empty, non-numeric, 0 or above 24 give the marker. Longer text must
    ''' be H:MM or HH:MM, so "7:05" gives "07:05".
    ''' </summary>
    Public Shared Function ValidarFormatoHora(ByVal value As String) As String
        Dim testHou As Byte = 0
        Dim testMin As Byte = 0

        If value.Length <= 2 Then
            Byte.TryParse(value, testHou)
            If testHou = 0 Or testHou > 24 Then
                testHou = 23 : testMin = 59
                Return "44:44"
            Else
                Return Format(testHou, "00") & ":00"
            End If
        Else
            If value Like "#:##" And value.Length = 4 Then
                Byte.TryParse(value.Substring(0, 1), testHou)
                Byte.TryParse(value.Substring(2, 2), testMin)
            ElseIf value Like "##:##" And value.Length = 5 Then
                Byte.TryParse(value.Substring(0, 2), testHou)
                Byte.TryParse(value.Substring(3, 2), testMin)
            Else
                testHou = 23 : testMin = 59
                Return "44:44"
            End If

            Return Format(testHou, "00") & ":" & Format(testMin, "00")

        End If
    End Function
    ''' <summary>
    ''' Turns dots and commas into the current culture's currency decimal separator, then drops
    ''' spaces and the currency symbol. Under a comma culture, "12.5 €" gives "12,5". Any exception,
    ''' such as on Nothing, returns "".
    ''' </summary>
    Public Shared Function QuitarSimboloMonedayEspacio(_s As String) As String
        Try

            Dim separadorDecimal As String
            Dim separadorCurrency As String
            separadorDecimal = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
            separadorCurrency = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol
            'Quitar separadores decimales
            If separadorDecimal = "," Then
                _s = _s.Replace(".", ",")
            Else
                _s = _s.Replace(",", ".")
            End If
            'Quitar espacios
            _s = _s.Replace(" ", "")
            Return Replace(_s, separadorCurrency, "")
        Catch
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Empty text passes. Non-numeric cleaned text is optionally cleared, selected and warned
    ''' about. A valid value is parsed with the current culture and written back in formato, such as
    ''' "#,##0.00".
    ''' </summary>
    Public Shared Function ValidarNumeroenMaskedTextBox(ByRef tbValidar As MaskedTextBox, borrarContenido As Boolean, formato As String) As Boolean
        If tbValidar.Text = "" Then Return True
        Dim importe As String = QuitarSimboloMonedayEspacio(tbValidar.Text)

        If Not IsNumeric(importe) Then
            If borrarContenido Then tbValidar.Clear()
            tbValidar.SelectAll()
            Avisos.Exclamacion("Entrada inválida", "SÓLO VALORES NUMÉRICOS")
            Return False
        Else
            Dim iv As Double
            Double.TryParse(importe, iv)
            tbValidar.Text = Format(iv, formato)
            Return True
        End If


    End Function
    Public Shared Function ValidarNumeroenTextBox(ByRef tbValidar As TextBox, borrarContenido As Boolean, formato As String) As Boolean
        Dim importe As String
        Dim iv As Double
        Dim nStyle As System.Globalization.NumberStyles
        Dim Cultura As System.Globalization.CultureInfo

        If tbValidar.Text = "" Then Return True
        importe = QuitarSimboloMonedayEspacio(tbValidar.Text)
        If Not IsNumeric(importe) Then
            If borrarContenido Then tbValidar.Clear()
            tbValidar.SelectAll()
            Avisos.Exclamacion("Entrada inválida", "SÓLO VALORES NUMÉRICOS")
            Return False
        Else
            ' Unlike the MaskedTextBox version, this parses with es-ES after turning dots into
            ' commas. So "12.5" becomes "12,5" and reads as 12.5 whatever the machine's culture.
            nStyle = Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowThousands
            Cultura = Globalization.CultureInfo.CreateSpecificCulture("es-ES")
            Double.TryParse(importe.Replace(".", ","), nStyle, Cultura, iv)

            tbValidar.Text = Format(iv, formato)
            Return True
        End If


    End Function
    Public Shared Function ValidarNumeroenString(strValor As String) As Double
        Try
            If strValor = "" Then Return 0
            If IsNothing(strValor) Then Return 0
            If Not IsNumeric(strValor) Then Return 0

            Dim nStyle As System.Globalization.NumberStyles
            Dim Cultura As System.Globalization.CultureInfo
            nStyle = Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowThousands
            Cultura = Globalization.CultureInfo.CreateSpecificCulture("es-ES")

            Dim separadorDecimal As String
            separadorDecimal = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
            'Quitar separadores decimales
            If separadorDecimal = "." Then
                ' Under a dot-decimal culture, commas are taken as thousands and removed before
                ' the dot turns into a comma. So "1,234.5" becomes "1234,5", which es-ES reads as
                ' 1234.5.
                strValor = Replace(Replace(strValor, ",", ""), ".", ",")
            Else
                strValor = Replace(strValor, ".", ",")
            End If
            strValor = Replace(strValor, "€", "")
            strValor = Replace(strValor, " ", "")
            Dim iv As Double
            Double.TryParse(strValor, nStyle, Cultura, iv)
            Return iv
        Catch
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Keeps only characters matching "#", a single digit, so "A1-b2 3" gives "123"; Nothing or
    ''' empty gives "".
    ''' </summary>
    Public Shared Function SoloNumeros(strCadena As String) As String
        Dim iC As Integer
        Dim computo As String = ""
        If Not String.IsNullOrEmpty(strCadena) Then
            If strCadena.Length > 0 Then
                For iC = 0 To strCadena.Length - 1
                    If strCadena.Substring(iC, 1) Like "#" Then
                        computo = computo & strCadena.Substring(iC, 1)
                    End If
                Next
            End If
        End If
        Return computo
    End Function

    Public Shared Sub AbrirFichero(f As String)
        If compruebaFichero(f) Then

        End If
    End Sub

    ''' <summary>
    ''' The percentage stays 0 when total or valor is 0, which also keeps the division off zero.
    ''' Valor 25 of total 200 gives 12.5, and both numbers pass through fmtEntero.
    ''' </summary>
    Public Shared Sub FormateaNumeroConPorcentaje(ByRef l As Label, total As Long, valor As Long)
        Dim valorporcentaje As Single = 0
        If total <> 0 And valor <> 0 Then
            valorporcentaje = (valor * 100) / total
        End If
        l.Text = String.Format("{0} ({1}%)", fmtEntero(valor), fmtEntero(valorporcentaje))

    End Sub

End Class
End Namespace
