' Stand-in for Microsoft.Office.Interop.Excel (the Excel host program): Excel is not to be had
' here, so adding a workbook throws "not available here"; the other members only let the
' program's code compile.
Imports System.Runtime.InteropServices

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
            Throw New NotSupportedException("Excel is not available here.")
        End Function
    End Class
    Public Class Workbook
        Public ReadOnly Property Sheets(index As Object) As Worksheet
            Get
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property Worksheets(index As Object) As Worksheet
            Get
                Return Nothing
            End Get
        End Property
        Public Sub SaveAs(Optional filename As Object = Nothing, Optional fileFormat As Object = Nothing)
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub
    End Class
    Public Class Worksheet
        Public Property Name As String
        Public ReadOnly Property Cells As New Range
        Public ReadOnly Property Columns As New Range
        Public ReadOnly Property Range(cell1 As Object) As Range
            Get
                Return New Range
            End Get
        End Property
        Public ReadOnly Property QueryTables As New QueryTables
    End Class
    Public Class Range
        Default Public Property Item(rowIndex As Object, Optional columnIndex As Object = Nothing) As Object
            Get
                Return Nothing
            End Get
            Set(value As Object)
            End Set
        End Property
        Public Sub AutoFit()
        End Sub
    End Class
    Public Class QueryTables
        Public Function Add(connection As Object, destination As Range) As QueryTable
            Return New QueryTable
        End Function
    End Class
    Public Class QueryTable
        Public Property Name As String
        Public Property TextFileTextQualifier As XlTextQualifier
        Public Property TextFileOtherDelimiter As String
        Public Function Refresh(Optional backgroundQuery As Object = Nothing) As Boolean
            Return False
        End Function
    End Class
End Namespace
