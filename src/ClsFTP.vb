' Wraps FtpWebRequest operations on an FTP server under credentials fixed at construction:
' deleting a file, probing whether a path exists, creating a directory and uploading a local file.
' Each operation builds its own request from a full URI passed by the caller. Failures come back
' as return values rather than exceptions: the String methods give String.Empty on success or the
' exception message, and the probe gives False. Uploading calls the probe and, when needed, the
' directory creation first, then streams the file while a wait form shows progress.
Imports System.Net
Imports System.IO

Public Class clsFTP

        Private host As String
        Private user As String
        Private pass As String

        Public Sub New(ByVal host As String, ByVal user As String, ByVal pass As String)
            Me.host = host
            Me.user = user
            Me.pass = pass
        End Sub

        ''' <summary>
        ''' The Uri is built before the Try, so a malformed URI throws to the caller instead of
        ''' coming back as a message.
        ''' </summary>
        Public Function eliminarFichero(ByVal fichero As String) As String
            Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(New System.Uri(fichero)), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(Me.user, Me.pass)
            ftp.Method = Net.WebRequestMethods.Ftp.DeleteFile
            ftp.UsePassive = True

            Try
                Dim response As FtpWebResponse = DirectCast(ftp.GetResponse, FtpWebResponse)

                response.Close()

                Return String.Empty

            Catch ex As Exception
                Return ex.Message
            End Try

        End Function

        ''' <summary>
        ''' The GetDateTimestamp command serves as an existence test: any response counts as
        ''' present, and any exception, whether the object is missing, login is refused or the
        ''' network fails, yields False.
        ''' </summary>
        Public Function existeObjeto(ByVal dir As String) As Boolean
            Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(New System.Uri(dir)), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(Me.user, Me.pass)
            ftp.Method = Net.WebRequestMethods.Ftp.GetDateTimestamp
            ftp.UsePassive = True
            Try

                Dim response As FtpWebResponse = DirectCast(ftp.GetResponse, FtpWebResponse)


                response.Close()

                Return True

            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' This request leaves UsePassive at its default and, like the delete, returns the
        ''' exception message when the server rejects it, for example when the folder already
        ''' exists.
        ''' </summary>
        Public Function creaDirectorio(ByVal dir As String) As String
            Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(New System.Uri(dir)), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(Me.user, Me.pass)
            ftp.Method = Net.WebRequestMethods.Ftp.MakeDirectory
            Try
                Dim response As FtpWebResponse = DirectCast(ftp.GetResponse, FtpWebResponse)

                response.Close()

                Return String.Empty
            Catch ex As Exception
                Return ex.Message
            End Try


        End Function

        ''' <summary>
        ''' fichero is the local path, destino the full FTP URI of the uploaded file and dir the URI
        ''' of the folder that must hold it.
        ''' </summary>
        Public Function subirFichero(ByVal fichero As String, ByVal destino As String, ByVal dir As String) As String
            Dim fiSource As New IO.FileInfo(fichero)
            Dim ficherosubido As String = destino

            ' The message from creaDirectorio is discarded, so a failed creation is not reported
            ' at this point.
            If Not existeObjeto(dir) Then creaDirectorio(dir)

            Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create(New System.Uri(destino)), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(Me.user, Me.pass)
            ftp.KeepAlive = False
            ftp.UsePassive = True
            ftp.Method = WebRequestMethods.Ftp.UploadFile
            ftp.UseBinary = True
            ' Reading Length throws if the local file does not exist, before the wait form is
            ' shown.
            ftp.ContentLength = fiSource.Length

            Dim frm As New frmWait()
            With frm
                .btnDetener.Visible = False
                .Progreso.Maximum = CInt(fiSource.Length)
                .Progreso.Minimum = 0
                .Progreso.Value = 0
                .lblTexto.Text = ""
                .Show()
                .BringToFront()

            End With


            Dim BufferSize As Integer = 2048
            ' In Visual Basic the bound is the last index, so the array has 2049 slots while each
            ' Read fills at most 2048 of them.
            Dim content(BufferSize) As Byte
            Dim dataRead As Integer

            Dim fs As FileStream = fiSource.OpenRead()
            Dim stream As Stream = Nothing

            Try
                stream = ftp.GetRequestStream
                dataRead = fs.Read(content, 0, BufferSize)
                Do While dataRead <> 0
                    ' Progress moves a full BufferSize per chunk and is clamped at Maximum; a
                    ' 5000-byte file shows 2048, 4096, then 5000.
                    If frm.Progreso.Value + BufferSize <= frm.Progreso.Maximum Then
                        frm.Progreso.Value += BufferSize
                    Else
                        frm.Progreso.Value = frm.Progreso.Maximum
                    End If
                    frm.lblTexto.Text = String.Format("Subiendo fichero {0}/{1}", frm.Progreso.Value, frm.Progreso.Maximum)
                    frm.BringToFront()
                    ' The loop runs on the calling thread, so Refresh forces the form to repaint
                    ' between chunks.
                    frm.Refresh()
                    ' Only dataRead bytes are written, so the last partial chunk is sent without
                    ' padding.
                    stream.Write(content, 0, dataRead)
                    dataRead = fs.Read(content, 0, BufferSize)
                Loop

                stream.Close()
                fs.Close()

                Return String.Empty

            Catch ex As Exception
                Return ex.Message

            Finally
                ' Finally runs on success and on failure, closing the form and the streams even
                ' when a message is returned.
                frm.Close()
                frm.Dispose()
                If stream IsNot Nothing Then stream.Close()
                fs.Close()


            End Try

        End Function

    End Class
