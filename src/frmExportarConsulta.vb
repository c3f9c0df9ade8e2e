' Exports the result of a stored query from a Windows Forms dialog. On export, the click handler
' checks the format boxes, the sheet name and the file name, gets a DataTable from ObtenerDatos
' using strConsulta, and writes it as a delimited .txt file in the folder shown in lblRutaBase.
' When .xls or .xlsx is checked, CrearExcell then reads that same text file through the ACE OLE DB
' text provider and copies it into a workbook sheet, so the text file must be written first. The
' other handlers move focus, colour the boxes and name the delimiter.
Imports System.IO
Public Class frmExportarConsulta

    ''' <summary>
    ''' Backing field that the export handler reads directly; strConsulta must be set before the
    ''' user clicks export.
    ''' </summary>
    Private vConsulta As String
    Public Property strConsulta() As String
        Get
            Return vConsulta
        End Get
        Set(ByVal value As String)
            vConsulta = value
        End Set
    End Property
    ''' <summary>
    ''' Builds each output line in sData by appending value plus separator, then strips the final
    ''' separator before writing it. It throws ArgumentException for an empty name or a null table,
    ''' and returns False when the user declines an overwrite or when any exception occurs while
    ''' writing.
    ''' </summary>
    Private Function CreaFicheroCSV(ByVal fileName As String, ByVal dt As System.Data.DataTable,
                                    ByVal separatorChar As Char, ByVal hdr As Boolean, ByVal textDelimiter As Boolean) As Boolean
        'Este método permite generar un archivo delimitado por "separatorChar". Los
        'parámetros son:
        '-fileName: nombre del archivo de texto a generar.
        '-dt: DataTable que contiene los datos con los que generar el archivo de texto.
        '-separatorChar: caracter separador.
        '-hdr: cuando es True obliga a incluir en el archivo los nombres de las columnas.
        '-textDelimiter: cuando es True entrecomilla todos los campos que contengan texto.
        'El método devuelve un valor True cuando ha conseguido crear el archivo de texto.
        Dim blnResult As Boolean
        If fileName = String.Empty OrElse dt Is Nothing Then
            Throw New ArgumentException("Argumentos no válidos.")
        End If
        ' Because of AndAlso, the prompt appears only when the file already exists; answering No
        ' leaves that file untouched.
        If IO.File.Exists(path:=fileName) AndAlso
            MessageBox.Show(text:="Ya existe un archivo de texto con el mismo nombre." &
                            Environment.NewLine & "¿Desea sobrescribirlo?", caption:="Crear archivo de texto delimitado",
                            buttons:=MessageBoxButtons.YesNo,
                            icon:=MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
            Return False
        End If
        Dim sw As StreamWriter
        Try
            Dim nCol As Integer = 0
            Dim sData As String = String.Empty
            ' append False truncates an existing file; Encoding.Default writes in the system's
            ' ANSI code page.
            sw = New StreamWriter(path:=fileName, append:=False, encoding:=System.Text.Encoding.Default)
            If hdr Then
                'Incluimos el nombre de las columnas del DataTable en la primera fila del archivo de texto.
                For Each dc As DataColumn In dt.Columns
                    If textDelimiter Then
                        sData &= String.Concat(""""c, dc.ColumnName, """"c, separatorChar)
                    Else
                        sData &= String.Concat(dc.ColumnName, separatorChar)
                    End If
                Next
                ' Drops the trailing separator, e.g. "Id";"Nombre"; becomes "Id";"Nombre". With no
                ' columns sData is empty, Remove gets index -1 and throws, and the Catch returns
                ' False.
                sw.WriteLine(sData.Remove(startIndex:=sData.Length - 1, count:=1))
                sData = String.Empty
            End If
            'Incluimos los datos del DataTable en el archivo de texto.
            For Each dr As DataRow In dt.Rows
                For Each dc As DataColumn In dt.Columns
                    ' With textDelimiter on, string columns are always quoted and embedded quotes
                    ' doubled, so ab"c becomes "ab""c". Other types are quoted only when their
                    ' text contains the separator, e.g. 1,5 with ',' becomes "1,5", and quotes are
                    ' not doubled there.
                    If dc.DataType Is Type.GetType("System.String") And textDelimiter Then
                        sData &= String.Concat(""""c, dr.Item(nCol).ToString.Replace("""", """"""), """"c, separatorChar)
                    ElseIf textDelimiter AndAlso dr.Item(nCol).ToString.IndexOf(separatorChar) >= 0 Then
                        sData &= String.Concat(""""c, dr.Item(nCol).ToString, """"c, separatorChar)
                    Else
                        sData &= String.Concat(dr.Item(nCol).ToString, separatorChar)
                    End If
                    ' nCol is the column index kept alongside the For Each, so dr.Item reads the
                    ' matching column; it is reset after each row.
                    nCol += 1
                Next
                sw.WriteLine(sData.Remove(startIndex:=sData.Length - 1, count:=1))
                sData = String.Empty
                nCol = 0
            Next
            ' Close flushes the data on success; the Finally disposes on both paths, so the handle
            ' is released when a row fails, and the partial file stays on disk.
            sw.Close()
            blnResult = True
        Catch ex As Exception
            blnResult = False
        Finally
            If sw IsNot Nothing Then sw.Dispose()
            sw = Nothing
        End Try
        Return blnResult
    End Function

    Private Sub btnBuscarF_Click(sender As Object, e As EventArgs) Handles btnBuscarF.Click
        OFD.DefaultExt = ".xls|.xlsx|txt"

        ' Clearing the name first means a cancelled dialog leaves SafeFileName empty and the text
        ' box unchanged.
        OFD.FileName = ""

        OFD.InitialDirectory = lblRutaBase.Text
        OFD.ShowDialog()
        If OFD.SafeFileName.ToString <> "" Then
            ' Only the bare name is kept because export appends .txt, .xls or .xlsx and always
            ' writes into lblRutaBase, whatever folder was picked.
            txtFichero.Text = Path.GetFileNameWithoutExtension(OFD.SafeFileName.ToString)
        End If
    End Sub

    Private Sub frmExporta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' lblRutaBase ends in a backslash so every export step can append a file name to it
        ' directly; the folder is created when compruebaDirectorio returns False.
        lblRutaBase.Text = MiRutaAplicacion + "Export\"
        If Not compruebaDirectorio(lblRutaBase.Text) Then MkDir(lblRutaBase.Text)

        txtFichero.Focus()

    End Sub

    Private Sub txtDelimitador_KeyDown(sender As Object, e As KeyEventArgs) _
        Handles txtHoja.KeyDown, txtDelimitador.KeyDown, txtFichero.KeyDown
        ' Enter in the delimiter or sheet box moves to the file name; Enter in the file name
        ' selects the export button without clicking it.
        With e
            Select Case .KeyCode
                Case Keys.Enter
                    Select Case sender.name
                        Case txtDelimitador.Name, txtHoja.Name
                            txtFichero.Focus()
                        Case txtFichero.Name
                            btnExportar.Select()
                    End Select
            End Select
        End With
    End Sub

    Private Sub txtDelimitador_LostFocus(sender As Object, e As EventArgs) _
        Handles txtDelimitador.LostFocus, txtHoja.LostFocus, txtFichero.LostFocus
        ' Late-bound call on sender; GotFocus sets vvvColorF and this restores vvvColorE.
        sender.backcolor = vvvColorE

    End Sub

    Private Sub txtDelimitador_TextChanged(sender As Object, e As EventArgs) Handles txtDelimitador.TextChanged
        ' Only updates the label; the separator used by export comes straight from the text box,
        ' even when "no válido" is shown.
        Select Case txtDelimitador.Text
            Case ","
                lblDelimitador.Text = "coma"
            Case ";"
                lblDelimitador.Text = "punto y coma"
            Case "+"
                lblDelimitador.Text = "signo mas"
            Case "|"
                lblDelimitador.Text = "pipe"
            Case Else
                lblDelimitador.Text = "no válido"
        End Select
    End Sub

    Private Sub CrearExcell(ByRef vExt As String)

        ' Data Source is the export folder, and with TEXT the provider treats each file in it as a
        ' table, hence FROM [name.txt].
        Dim conn As New System.Data.OleDb.OleDbConnection("provider=Microsoft.ACE.OLEDB.12.0; " &
                                                          "Data Source='" & lblRutaBase.Text & "'; " &
                                                          "Extended Properties='TEXT';")
        conn.Open()

        Dim cmd As String
        ' Removing "]" keeps the sheet name from closing the bracket early.
        cmd = "SELECT * INTO [" & txtHoja.Text.Replace("]", "") & "] "
        If vExt = ".xls" Then
            ' E.g. sheet Datos, file Ventas, .xlsx and folder C:\App\Export\ give SELECT * INTO
            ' [Datos] IN ''[Excel 12.0;DATABASE=C:\App\Export\Ventas.xlsx] FROM [Ventas.txt].
            cmd = cmd & " IN ''[Excel 8.0;DATABASE=" & lblRutaBase.Text & txtFichero.Text 'para ".xls
        Else
            cmd = cmd & " IN ''[Excel 12.0;DATABASE=" & lblRutaBase.Text & txtFichero.Text 'para ".xlsx
        End If
        cmd = cmd & vExt & "] "
        cmd = cmd & "  FROM [" & txtFichero.Text & ".txt]"

        ' conn.Open is outside the Try, so an open failure reaches the caller; command errors are
        ' shown in a message and the connection is disposed on both paths.
        Try
            Dim CmdExp As New System.Data.OleDb.OleDbCommand(cmd, conn)
            Dim rowsAffected As Integer = CmdExp.ExecuteNonQuery()
            MessageBox.Show("Nº Registros afectados: " & rowsAffected)

            conn.Close()
            conn.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            conn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Starts Excel through Interop, adds a workbook, links a text file into Hoja1 at B2 with a
    ''' QueryTable using double-quote qualifiers and ";" as delimiter, then offers a Save As dialog.
    ''' </summary>
    Private Sub AExcelExistente()
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Try
            Dim xlWorkSheetDest As Microsoft.Office.Interop.Excel.Worksheet
            Dim cellPaste As Microsoft.Office.Interop.Excel.Range

            ' Creamos la aplicación de excel.
            xlApp = New Microsoft.Office.Interop.Excel.Application()

            ' Creamos un libro de trabajo.
            xlWorkBook = xlApp.Workbooks.Add()

            ' Tomamos la hoja.
            xlWorkSheetDest = xlWorkBook.Sheets("Hoja1")

            ' Hacemos una referencia a la celda B2.
            cellPaste = xlWorkSheetDest.Range("B2")
            ' Creamos la conexión con la consulta que hará el vínculo con los datos del CSV.
            With xlWorkSheetDest.QueryTables.Add("TEXT;C:\Mis documentos\Clientes.txt", cellPaste)
                .Name = "Archivo"
                .TextFileTextQualifier = Microsoft.Office.Interop.Excel.XlTextQualifier.xlTextQualifierDoubleQuote
                .TextFileOtherDelimiter = ";"
                ' Actualizamos los datos antes de mostrarlos.
                .Refresh(False)
            End With

            Dim sFichero As String
            sFichero = String.Empty
            ' GetSaveAsFilename returns the Boolean False on cancel, whose text "False" is what
            ' the check below skips.
            sFichero = xlApp.GetSaveAsFilename("C:\Mis documentos\Libro24.xls").ToString
            If sFichero <> "False" Then
                xlWorkBook.SaveAs(sFichero)
            End If

        Catch exCom As System.Runtime.InteropServices.COMException
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

            xlWorkBook = Nothing
            xlApp = Nothing
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        Dim TituloMensaje As String = "Por favor"
        ' Checks run in order: a format, a sheet name for Excel formats, then a file name; each
        ' failure focuses the box to fix and stops.
        If chkCSV.Checked = False And chkXLS.Checked = False And chkXLSX.Checked = False Then
            MsgBox("Marque formato de Exportación", vbInformation, TituloMensaje)
        Else
            If chkXLS.Checked Or chkXLSX.Checked Then
                If txtHoja.Text = "" Then
                    MsgBox("Indique un nombre de la hoja", vbInformation, TituloMensaje)
                    txtHoja.Focus()
                    Exit Sub
                End If
            End If
            If txtFichero.Text = "" Then
                MsgBox("Indique un nombre de fichero", vbInformation, TituloMensaje)
                txtFichero.Focus()
                Exit Sub
            Else
                ' The file name goes into the FROM clause of the OLE DB command, so
                ' spaces, hyphens, semicolons or parentheses would break that statement.
                If InStr(txtFichero.Text, " ") <> 0 Or InStr(txtFichero.Text, "-") <> 0 Or InStr(txtFichero.Text, ";") <> 0 Or
                   InStr(txtFichero.Text, "(") <> 0 Or InStr(txtFichero.Text, ")") <> 0 Then
                    MessageBox.Show("El nombre de fichero contiene caracteres no permitidos")
                    txtFichero.Focus()
                    Exit Sub
                End If
            End If

            Dim tConsulta As DataTable
            tConsulta = ObtenerDatos(vConsulta)

            Dim strArchivo As String
            strArchivo = lblRutaBase.Text & txtFichero.Text & ".txt"
            ' CChar keeps the first character of the concatenated string, so ";" gives ';';
            ' quoting is always on.
            Dim ok As Boolean = CreaFicheroCSV(fileName:=strArchivo, dt:=tConsulta, separatorChar:=CChar(txtDelimitador.Text & "c"), hdr:=chkCabeceras.Checked, textDelimiter:=True)
            If ok Then

                Dim strExt As String
                ' Both Excel formats may be checked, giving two workbooks from the same text file;
                ' CSV alone stops after the text file.
                If chkXLS.Checked Then
                    strExt = ".xls"
                    CrearExcell(strExt)
                End If

                If chkXLSX.Checked Then
                    strExt = ".xlsx"
                    CrearExcell(strExt)
                End If
            End If

            If ok Then
            Else
                MessageBox.Show("No se ha creado el archivo de texto delimitado.")
            End If

            ' The form closes after every export attempt, whether or not it succeeded.
            btnSalir.PerformClick()
        End If
    End Sub

    Private Sub txtFichero_GotFocus(sender As Object, e As EventArgs) Handles txtFichero.GotFocus, txtHoja.GotFocus, txtDelimitador.GotFocus
        sender.backcolor = vvvColorF
        sender.selectall()

    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        Me.Close()
    End Sub

    Private Sub txtFichero_TextChanged(sender As Object, e As EventArgs) Handles txtFichero.TextChanged

    End Sub

End Class
