' Loads Crystal report files, logs their tables on, fills their parameters from a
' "name;value,name;value" string plus company letterhead values, and then shows, prints, or
' exports them to PDF or Excel. Callers set the shared state first. conectar must run before any
' print or export method, because logonrpt copies loginfo into every table. rutaRpt must be
' non-null, since each load trims it. RutaArchivo, Archivar and custTitle choose the export file,
' whether printrpt also archives, and the viewer caption. Each print or export method loads its
' own ReportDocument and frmInformeSAT form.
Imports NorviNor.CRM
Imports System.IO
Imports System.Type
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.MiImp
Public Class cr

    ''' <summary>
    ''' Built by conectar and handed to every table in logonrpt. Stays Nothing until conectar has
    ''' run.
    ''' </summary>
    Private Shared loginfo As ConnectionInfo

    Public Shared exportar_mail As Boolean

    ''' <summary>
    ''' When True, both printrpt overloads also write the report as a PDF to RutaArchivo.
    ''' </summary>
    Public Shared Archivar As Boolean
    ''' <summary>
    ''' Target file for every export. printPDF and printExcel move an existing file aside first;
    ''' printrpt overwrites it directly.
    ''' </summary>
    Public Shared RutaArchivo As String
    ''' <summary>
    ''' Folder prefix for report files. Empty means nrombrereporte is loaded as given.
    ''' </summary>
    Public Shared rutaRpt As String

    Public Shared stillOpen As Boolean

    ''' <summary>
    ''' Caption printrpt gives the viewer form when VP is True.
    ''' </summary>
    Public Shared custTitle As String

    ''' <summary>
    ''' Creates a new ConnectionInfo on each call, so the most recent call applies to all later
    ''' reports.
    ''' </summary>
    Public Shared Sub conectar(ByVal servidor As String, ByVal basedatos As String, ByVal usuario As String, ByVal password As String)

        loginfo = New ConnectionInfo

        ' In environment "3", the server gets a "tcp:" prefix unless its first four characters
        ' already match case-insensitively, and the user gets a fixed "@" suffix. For example,
        ' "srv1" becomes "tcp:srv1", while "TCP:srv1" is kept as is.
        If vvvEntorno = "3" Then
            If UCase(Mid(servidor, 1, 4)) <> "TCP:" Then
                loginfo.ServerName = "tcp:" + servidor
            Else
                loginfo.ServerName = servidor
            End If
            loginfo.UserID = usuario + "@exampleserver"
        Else
            loginfo.ServerName = servidor
            loginfo.UserID = usuario
        End If
        ' Type, database and password are set the same way in both branches.
        loginfo.Type = ConnectionInfoType.SQL

        loginfo.DatabaseName = basedatos
        loginfo.Password = password

    End Sub

    ''' <summary>
    ''' Turns a comma-separated list of key;value pairs into viewer parameter fields, with every
    ''' value as a string. An empty or Nothing filter gives an empty collection.
    ''' </summary>
    Private Shared Function genpar(ByVal Filtro As String) As ParameterFields
        genpar = New ParameterFields


        If Not String.IsNullOrEmpty(Filtro) Then
            Dim items() As String = Filtro.Split(","c)
            Dim item As Long

            '/extrae los ";"
            Dim tempParam() As String
            Dim key As String
            Dim Value As String

            For item = 0 To items.Length - 1
                tempParam = items(item).Split(";"c)
                ' Entries must contain exactly one ";". For example, "Desde;1,Hasta;9,x,a;b;c"
                ' yields only Desde=1 and Hasta=9.
                If tempParam.Length = 2 Then
                    key = tempParam(0)
                    Value = tempParam(1)
                    Dim pf As ParameterField = New ParameterField
                    Dim pdv As ParameterDiscreteValue = New ParameterDiscreteValue()

                    pf.ParameterFieldName = key
                    pdv.Value = Value
                    pf.CurrentValues.Add(pdv)
                    genpar.Add(pf)
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Must run after Load, because it walks the loaded report's tables.
    ''' </summary>
    Private Shared Sub logonrpt(ByRef reporte As ReportDocument)
        Dim tliC As New TableLogOnInfos
        Dim tli As New TableLogOnInfo
        Dim ConInfo As New ConnectionInfo

        ConInfo = loginfo


        ' Each table gets loginfo tagged with the report's file name. After ApplyLogOnInfo, its
        ' server, password, user and database are set again from vvvServidor, vvvBDPwd,
        ' vvvBDUsuario and vvvBD.
        For Each tblT As CrystalDecisions.CrystalReports.Engine.Table In reporte.Database.Tables
            tli = tblT.LogOnInfo   '/returns a tableLogon object
            tli.ConnectionInfo = ConInfo   '/gets the subclass

            tli.ReportName = reporte.FileName
            tblT.ApplyLogOnInfo(tli)

            tblT.LogOnInfo.ConnectionInfo.ServerName = vvvServidor
            tblT.LogOnInfo.ConnectionInfo.Password = vvvBDPwd
            tblT.LogOnInfo.ConnectionInfo.UserID = vvvBDUsuario
            tblT.LogOnInfo.ConnectionInfo.DatabaseName = vvvBD
        Next tblT

    End Sub

    ''' <summary>
    ''' With VP False, the report is printed straight away and everything is disposed. With VP True,
    ''' the viewer form is shown with the report as its source. Any exception is shown in a message
    ''' box titled with the report name.
    ''' </summary>
    Public Shared Sub printrpt(ByVal nombrereporte As String, ByVal par As String, ByRef VP As Boolean)

        Const _MaxItem As Integer = 30
        Dim frmInforme As New frmInformeSAT
        ' Holds 31 pieces (indices 0 to _MaxItem). A par with more comma-separated pieces throws
        ' an index error, which the Catch reports.
        Dim items(_MaxItem) As String

        Dim pos As Integer

        Try
            Cursor.Current = Cursors.WaitCursor

            Dim iX As Long
            Dim c1 As String
            Dim c2 As String
            Dim ix2 As Integer


            Dim mireporte As New ReportDocument
            Dim mivisor As CrystalDecisions.Windows.Forms.CrystalReportViewer = frmInforme.Informe

            ' The viewer receives parameters from genpar. The same string is parsed again below
            ' for the document itself.
            If par.Length > 0 Then
                mivisor.ParameterFieldInfo = genpar(par)
            End If

            ' A missing trailing backslash is added. For example, rutaRpt "Informes" and "a.rpt"
            ' load "Informes\a.rpt", while "Informes\" is not doubled.
            If rutaRpt.Trim.Length = 0 Then
                mireporte.Load(nombrereporte, OpenReportMethod.OpenReportByDefault)
            Else
                If Mid(rutaRpt.Trim, rutaRpt.Trim.Length, 1) = "\" Then
                    mireporte.Load(rutaRpt + nombrereporte, OpenReportMethod.OpenReportByDefault)
                Else
                    mireporte.Load(rutaRpt + "\" + nombrereporte, OpenReportMethod.OpenReportByDefault)
                End If
            End If
            logonrpt(mireporte)

            If par <> "" Then
                Dim ipar As String = par
                Dim II As Integer = 0

                ' For example, "A;1,B;2" stores items(0)="A;1" and then items(1)="B;2" once no
                ' comma remains. A trailing comma adds nothing, and unused slots stay Nothing.
                pos = InStr(ipar, ",")
                If pos > 0 Then
                    Do
                        items(II) = Mid(ipar, 1, pos - 1)
                        ipar = Mid(ipar, pos + 1)
                        II = II + 1
                        pos = InStr(ipar, ",")
                        If pos = 0 And Len(ipar) > 0 Then items(II) = Mid(ipar, 1)

                    Loop Until pos < 1
                Else
                    items(0) = ipar
                End If

                ' Each piece is split at its first ";" only, so "A;x;y" sets A to "x;y", unlike
                ' genpar, which skips it. Pieces without ";" and Nothing slots give InStr 0 and
                ' are skipped.
                For iX = 0 To items.Length - 1

                    ix2 = InStr(items(iX), ";")
                    If ix2 > 0 Then
                        c1 = Mid(items(iX), 1, ix2 - 1)
                        c2 = Mid(items(iX), ix2 + 1, Len(items(iX)) - ix2)
                        mireporte.SetParameterValue(c1, c2)
                    End If

                Next iX

            End If
            ' Reports whose file name contains "rptLista" (case-sensitive) get no letterhead.
            ' Every other report receives all seven letterhead parameters, and MiPoblacion is
            ' composed as "postcode town (province)".
            If InStr(nombrereporte, "rptLista") = 0 Then
                mireporte.SetParameterValue("MiNombre", MiNombreCial)
                mireporte.SetParameterValue("MiDireccion", MiDireccion1)
                Dim Ind As String = MiCPostal & " " & MiPoblacion & " (" & MiProvincia & ")"
                mireporte.SetParameterValue("MiPoblacion", Ind)
                Ind = "Tel. " & MiTel1 & " Fax " & MiFax
                mireporte.SetParameterValue("MiContacto", Ind)
                Ind = "E-Mail " & MiEmail
                mireporte.SetParameterValue("MiEmail", Ind)
                mireporte.SetParameterValue("MiWeb", MiWeb)
                mireporte.SetParameterValue("MiLogo", MiLogo)
            End If

            ' Archiving writes the PDF before the report is printed or shown. Unlike printPDF, an
            ' existing file at RutaArchivo is not moved aside.
            If Archivar Then


                Dim opciones As New CrystalDecisions.Shared.ExportOptions

                opciones = mireporte.ExportOptions
                opciones.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat

                Dim pagO As New CrystalDecisions.Shared.DiskFileDestinationOptions

                pagO.DiskFileName = RutaArchivo

                opciones.DestinationOptions = pagO
                opciones.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile

                mireporte.Export(opciones)

            End If

            Dim propiedades As PrintOptions = mireporte.PrintOptions
            mivisor.ReportSource = mireporte
            ' When the form is shown, the document stays open because the viewer still uses it as
            ' its source.
            If VP = False Then
                mivisor.PrintReport()
                mireporte.Close()
                mireporte.Dispose()
                frmInforme.Dispose()
            Else
                frmInforme.Text = custTitle
                frmInforme.Mostrar()
            End If

            mivisor = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, , "printrpt:" + nombrereporte)
        End Try

    End Sub

    ''' <summary>
    ''' Follows printrpt's load and parameter steps but only writes a PDF to RutaArchivo; VP is not
    ''' read. The Finally closes and disposes the document even when loading or export fails, and
    ''' errors are shown in a message box.
    ''' </summary>
    Public Shared Sub printPDF(ByVal nombrereporte As String, ByVal par As String, ByRef VP As Boolean)
        Const _MaxItem As Integer = 30
        Dim frmInforme As New frmInformeSAT
        Dim items(_MaxItem) As String
        Dim pos As Integer
        Dim mireporte As New ReportDocument
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim iX As Long
            Dim c1 As String
            Dim c2 As String
            Dim ix2 As Integer

            Dim mivisor As CrystalDecisions.Windows.Forms.CrystalReportViewer = frmInforme.Informe
            If par.Length > 0 Then
                mivisor.ParameterFieldInfo = genpar(par)
            End If

            If rutaRpt.Trim.Length = 0 Then
                mireporte.Load(nombrereporte, OpenReportMethod.OpenReportByDefault)
            Else
                If Mid(rutaRpt.Trim, rutaRpt.Trim.Length, 1) = "\" Then
                    Dim myFile As String
                    myFile = rutaRpt + nombrereporte
                    mireporte.Load(myFile, OpenReportMethod.OpenReportByDefault)

                Else
                    Dim myFile As String
                    myFile = rutaRpt + "\" + nombrereporte
                    mireporte.Load(myFile, OpenReportMethod.OpenReportByDefault)
                End If
            End If
            logonrpt(mireporte)


            If par <> "" Then
                Dim ipar As String = par
                Dim II As Integer = 0

                pos = InStr(ipar, ",")
                If pos > 0 Then
                    Do
                        items(II) = Mid(ipar, 1, pos - 1)
                        ipar = Mid(ipar, pos + 1)
                        II = II + 1
                        pos = InStr(ipar, ",")
                        If pos = 0 And Len(ipar) > 0 Then items(II) = Mid(ipar, 1)

                    Loop Until pos < 1
                Else
                    items(0) = ipar
                End If

            End If

            ' This loop runs even when par is empty; every slot is then Nothing and is skipped.
            For iX = 0 To items.Length - 1

                ix2 = InStr(items(iX), ";")
                If ix2 > 0 Then
                    c1 = Mid(items(iX), 1, ix2 - 1)
                    c2 = Mid(items(iX), ix2 + 1, Len(items(iX)) - ix2)
                    mireporte.SetParameterValue(c1, c2)
                End If

            Next iX

            ' Letterhead parameters are set for every report here. Name, address, web and logo go
            ' through DefaultValue; the composed lines always contain fixed text.
            mireporte.SetParameterValue("MiNombre", DefaultValue(MiNombreCial))
            mireporte.SetParameterValue("MiDireccion", DefaultValue(MiDireccion1))
            Dim Ind As String = MiCPostal & " " & MiPoblacion & " (" & MiProvincia & ")"
            mireporte.SetParameterValue("MiPoblacion", Ind)
            Ind = "Tel. " & MiTel1 & " Fax " & MiFax
            mireporte.SetParameterValue("MiContacto", Ind)
            Ind = "E-Mail " & MiEmail
            mireporte.SetParameterValue("MiEmail", Ind)
            mireporte.SetParameterValue("MiWeb", DefaultValue(MiWeb))
            mireporte.SetParameterValue("MiLogo", DefaultValue(MiLogo))

            Dim opciones As New CrystalDecisions.Shared.ExportOptions

            opciones = mireporte.ExportOptions
            opciones.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            Dim pagO As New CrystalDecisions.Shared.DiskFileDestinationOptions

            ' Keeps an existing file by copying it to a name with a Now-based ddMMyyyyHHmmss
            ' suffix, then deletes it so Export writes a fresh file. Two exports within the same
            ' second would make File.Copy throw, because the backup name already exists.
            If File.Exists(RutaArchivo) Then
                File.Copy(RutaArchivo, RutaArchivo + "." + Format(Now(), "ddMMyyyyHHmmss"))
                File.Delete(RutaArchivo)
            End If
            pagO.DiskFileName = RutaArchivo
            opciones.DestinationOptions = pagO
            opciones.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            mireporte.Export(opciones)
            mivisor = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, , "printPDF:" + nombrereporte)
        Finally
            mireporte.Close()
            mireporte.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Passes s through NoNulos and swaps an empty result for a single space. For example, "" gives
    ''' " " and "X" stays "X".
    ''' </summary>
    Private Shared Function DefaultValue(ByVal s As String) As String
        Dim dato As String = NoNulos(s)
        Return IIf(dato.Length = 0, " ", dato)
    End Function

    ''' <summary>
    ''' Same flow as printPDF but exports in Excel format, with letterhead values passed raw. There
    ''' is no Catch, so any exception reaches the caller.
    ''' </summary>
    Public Shared Sub printExcel(ByVal nombrereporte As String, ByVal par As String, ByRef VP As Boolean)
        Const _MaxItem As Integer = 30
        Dim frmInforme As New frmInformeSAT
        Dim items(_MaxItem) As String

        Dim pos As Integer

        Cursor.Current = Cursors.WaitCursor

        Dim iX As Long
        Dim c1 As String
        Dim c2 As String
        Dim ix2 As Integer


        Dim mireporte As New ReportDocument
        Dim mivisor As CrystalDecisions.Windows.Forms.CrystalReportViewer = frmInforme.Informe

        If par.Length > 0 Then
            mivisor.ParameterFieldInfo = genpar(par)
        End If

        If rutaRpt.Trim.Length = 0 Then
            mireporte.Load(nombrereporte, OpenReportMethod.OpenReportByDefault)
        Else
            If Mid(rutaRpt.Trim, rutaRpt.Trim.Length, 1) = "\" Then
                mireporte.Load(rutaRpt + nombrereporte, OpenReportMethod.OpenReportByDefault)
            Else
                mireporte.Load(rutaRpt + "\" + nombrereporte, OpenReportMethod.OpenReportByDefault)
            End If
        End If


        logonrpt(mireporte)

        If par <> "" Then
            Dim ipar As String = par
            Dim II As Integer = 0

            pos = InStr(ipar, ",")
            If pos > 0 Then
                Do
                    items(II) = Mid(ipar, 1, pos - 1)
                    ipar = Mid(ipar, pos + 1)
                    II = II + 1
                    pos = InStr(ipar, ",")
                    If pos = 0 And Len(ipar) > 0 Then items(II) = Mid(ipar, 1)

                Loop Until pos < 1
            Else
                items(0) = ipar
            End If

        End If

        For iX = 0 To items.Length - 1

            ix2 = InStr(items(iX), ";")
            If ix2 > 0 Then
                c1 = Mid(items(iX), 1, ix2 - 1)
                c2 = Mid(items(iX), ix2 + 1, Len(items(iX)) - ix2)
                mireporte.SetParameterValue(c1, c2)
            End If

        Next iX

        mireporte.SetParameterValue("MiNombre", MiNombreCial)
        mireporte.SetParameterValue("MiDireccion", MiDireccion1)
        Dim Ind As String = MiCPostal & " " & MiPoblacion & " (" & MiProvincia & ")"
        mireporte.SetParameterValue("MiPoblacion", Ind)
        Ind = "Tel. " & MiTel1 & " Fax " & MiFax
        mireporte.SetParameterValue("MiContacto", Ind)
        Ind = "E-Mail " & MiEmail
        mireporte.SetParameterValue("MiEmail", Ind)
        mireporte.SetParameterValue("MiWeb", MiWeb)
        mireporte.SetParameterValue("MiLogo", MiLogo)

        Dim opciones As New CrystalDecisions.Shared.ExportOptions

        opciones = mireporte.ExportOptions
        opciones.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel

        Dim pagO As New CrystalDecisions.Shared.DiskFileDestinationOptions

        If File.Exists(RutaArchivo) Then
            File.Copy(RutaArchivo, RutaArchivo + "." + Format(Now(), "ddMMyyyyHHmmss"))
            File.Delete(RutaArchivo)
        End If
        pagO.DiskFileName = RutaArchivo
        opciones.DestinationOptions = pagO
        opciones.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile

        ' The wait notice is cleared once Export ends.
        AvisoEspera("Generando documento ...")
        ' Clearing the notice, restoring the cursor and disposing the report and form happen
        ' whether or not Export throws; the exception still propagates.
        Try
            mireporte.Export(opciones)
        Finally
            AvisoEspera("")
            Cursor.Current = Cursors.Default
            mireporte.Close()
            mireporte.Dispose()
            frmInforme.Dispose()
        End Try
        mivisor = Nothing

    End Sub

    ''' <summary>
    ''' Loads and logs on the report without setting any parameters, archives to PDF if Archivar is
    ''' set, and shows the form with Show. The document is not closed, because the shown viewer
    ''' holds it as its source.
    ''' </summary>
    Public Shared Sub printrpt(ByVal nombrereporte As String)

        Dim frmInforme As New frmInformeSAT

        Dim mireporte As New ReportDocument
        Dim mivisor As CrystalDecisions.Windows.Forms.CrystalReportViewer = frmInforme.Informe

        If rutaRpt.Trim.Length = 0 Then
            mireporte.Load(nombrereporte, OpenReportMethod.OpenReportByDefault)
        Else
            If Mid(rutaRpt.Trim, rutaRpt.Trim.Length, 1) = "\" Then
                mireporte.Load(rutaRpt + nombrereporte, OpenReportMethod.OpenReportByDefault)
            Else
                mireporte.Load(rutaRpt + "\" + nombrereporte, OpenReportMethod.OpenReportByDefault)
            End If
        End If
        logonrpt(mireporte)

        Dim opciones As New CrystalDecisions.Shared.ExportOptions

        opciones = mireporte.ExportOptions
        If Archivar Then
            opciones.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            Dim pagO As New CrystalDecisions.Shared.DiskFileDestinationOptions

            pagO.DiskFileName = RutaArchivo
            opciones.DestinationOptions = pagO
            opciones.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile

            mireporte.Export(opciones)
        End If

        Dim propiedades As PrintOptions = mireporte.PrintOptions
        mivisor.ReportSource = mireporte

        frmInforme.Show()

        mivisor = Nothing
    End Sub

End Class
End Namespace
