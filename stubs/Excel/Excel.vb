' Stand-in for Microsoft.Office.Interop.Excel (the Excel host program, ProgId Excel.Application): Excel is not to be had
' here, so workbooks are built and saved as .xlsx through EPPlus (cells, sheet names, text-file query tables); there is
' no window, so GetSaveAsFilename answers False (cancelled).
Imports System.Runtime.InteropServices
Imports OfficeOpenXml

Namespace Global.Microsoft.Office.Interop.Excel
    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
        xlOpenXMLWorkbook = 51
    End Enum
    Public Enum XlTextQualifier
        xlTextQualifierDoubleQuote = 1
        xlTextQualifierNone = -4142
        xlTextQualifierSingleQuote = 2
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Function GetSaveAsFilename(Optional initialFilename As Object = Nothing) As Object
            Return False
        End Function
        Public Sub Quit()
        End Sub
    End Class
    Public Class Workbooks
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Return New Workbook
        End Function
    End Class
    Public Class Workbook
        Friend ReadOnly Paquete As New ExcelPackage
        Public Sub New()
            Paquete.Workbook.Worksheets.Add("Hoja1")
        End Sub
        Public ReadOnly Property Sheets(index As Object) As Worksheet
            Get
                Return Worksheets(index)
            End Get
        End Property
        Public ReadOnly Property Worksheets(index As Object) As Worksheet
            Get
                Dim w = If(TypeOf index Is String, Paquete.Workbook.Worksheets(CStr(index)), Paquete.Workbook.Worksheets(CInt(index)))
                ' An unknown sheet name gives Nothing in this stub, unlike Excel, which raises an
                ' error.
                Return If(w Is Nothing, Nothing, New Worksheet(w))
            End Get
        End Property
        Public Sub SaveAs(Optional filename As Object = Nothing, Optional fileFormat As Object = Nothing)
            ' fileFormat is ignored in this stub, so the file is always written as .xlsx, even
            ' when xlWorkbookNormal is asked for.
            Paquete.SaveAs(New IO.FileInfo(CStr(filename)))
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            ' SaveChanges is ignored in this stub, and the package is disposed unsaved; in Excel,
            ' True saves first.
            Paquete.Dispose()
        End Sub
    End Class
    Public Class Worksheet
        Private ReadOnly w As ExcelWorksheet
        Friend Sub New(hoja As ExcelWorksheet)
            w = hoja
        End Sub
        Public Property Name As String
            Get
                Return w.Name
            End Get
            Set(value As String)
                w.Name = value
            End Set
        End Property
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(w, 1, 1)
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(w, 1, 1)
            End Get
        End Property
        Public ReadOnly Property Range(cell1 As Object) As Range
            Get
                Return New Range(w, w.Cells(CStr(cell1)).Start.Row, w.Cells(CStr(cell1)).Start.Column)
            End Get
        End Property
        Public ReadOnly Property QueryTables As New QueryTables
    End Class
    Public Class Range
        Friend ReadOnly w As ExcelWorksheet, Fila As Integer, Columna As Integer
        Friend Sub New(hoja As ExcelWorksheet, f As Integer, c As Integer)
            w = hoja : Fila = f : Columna = c
        End Sub
        ''' <summary>
        ''' Gets and sets the cell value directly, whereas Excel returns a Range whose default
        ''' member is Value; DBNull is stored as an empty cell.
        ''' </summary>
        Default Public Property Item(rowIndex As Object, Optional columnIndex As Object = Nothing) As Object
            Get
                Return w.Cells(Fila + CInt(rowIndex) - 1, Columna + CInt(If(columnIndex, 1)) - 1).Value
            End Get
            Set(value As Object)
                w.Cells(Fila + CInt(rowIndex) - 1, Columna + CInt(If(columnIndex, 1)) - 1).Value = If(IsDBNull(value), Nothing, value)
            End Set
        End Property
        Public Sub AutoFit()
        End Sub
    End Class
    Public Class QueryTables
        Public Function Add(connection As Object, destination As Range) As QueryTable
            Return New QueryTable With {.Origen = CStr(connection).Substring(CStr(connection).IndexOf(";"c) + 1), .Destino = destination}
        End Function
    End Class
    ''' <summary>A text file (connection "TEXT;path") put into the sheet from Destino on when refreshed.</summary>
    Public Class QueryTable
        Friend Origen As String, Destino As Range
        Public Property Name As String
        Public Property TextFileTextQualifier As XlTextQualifier
        Public Property TextFileOtherDelimiter As String = ","
        Public Function Refresh(Optional backgroundQuery As Object = Nothing) As Boolean
            Dim lineas = IO.File.ReadAllLines(Origen, Text.Encoding.Default)
            For f = 0 To lineas.Length - 1
                ' Splits on the first character of TextFileOtherDelimiter only, so a delimiter
                ' inside quotes still splits a field; Excel's text import keeps a quoted field
                ' whole.
                Dim v = lineas(f).Split(CChar(TextFileOtherDelimiter))
                For c = 0 To v.Length - 1
                    Destino(f + 1, c + 1) = If(TextFileTextQualifier = XlTextQualifier.xlTextQualifierDoubleQuote, v(c).Trim(""""c), v(c))
                Next
            Next
            Return True
        End Function
    End Class
End Namespace

Namespace Global.NorviNor.CRM
    ''' <summary>Stand-in for Interaction.CreateObject: there is no COM here, so a ProgId makes the program's class that carries it.</summary>
    Friend Module ComStandIn
        Function CreateObject(progId As String, Optional serverName As String = "") As Object
            Dim t = GetType(ComStandIn).Assembly.GetTypes().FirstOrDefault(Function(x) x.GetCustomAttributes(GetType(ProgIdAttribute), False).Cast(Of ProgIdAttribute).Any(Function(a) a.Value = progId))
            Return If(t Is Nothing, Interaction.CreateObject(progId, serverName), Activator.CreateInstance(t))
        End Function
    End Module
End Namespace
