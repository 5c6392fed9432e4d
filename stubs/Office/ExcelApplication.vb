' Stand-in for Excel's COM object "Excel.Application", as the plug-ins use it late-bound after
' CreateObject: open a workbook, pick a worksheet, read cells and ranges. Reads .xlsx through ClosedXML.
' Without COM, Microsoft.VisualBasic's CreateObject under Mono finds this class by its ProgId in the
' .dll files beside the program (or beside the assembly that calls CreateObject).
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace OfficeExcel

    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks()

        ''' <summary>The sheets of the active workbook, which is the one opened last.</summary>
        Public ReadOnly Property Worksheets As Worksheets
            Get
                Return Workbooks.List(Workbooks.List.Count - 1).Worksheets
            End Get
        End Property

        Public Sub Quit()
            For Each wb In Workbooks.List
                wb.Book.Dispose()
            Next
            Workbooks.List.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)

        Public Function Open(fileName As String) As Workbook
            Dim wb As New Workbook(New XLWorkbook(fileName))
            List.Add(wb)
            Return wb
        End Function

        ''' <summary>1-based, in the order the workbooks were opened.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Workbook
            Get
                Return List(index - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Friend ReadOnly Book As XLWorkbook

        Friend Sub New(book As XLWorkbook)
            Me.Book = book
        End Sub

        Friend ReadOnly Property Worksheets As Worksheets
            Get
                Return New Worksheets(Book)
            End Get
        End Property
    End Class

    Public Class Worksheets
        Implements IEnumerable

        Private ReadOnly _book As XLWorkbook

        Friend Sub New(book As XLWorkbook)
            _book = book
        End Sub

        ''' <summary>1-based sheet position.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return New Worksheet(_book.Worksheet(index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _book.Worksheets.Select(Function(s) New Worksheet(s)).GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly _sheet As IXLWorksheet

        Friend Sub New(sheet As IXLWorksheet)
            _sheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _sheet.Name
            End Get
        End Property

        ''' <summary>An A1-style address, one cell ("A1") or an area ("A1:Z100").</summary>
        Public ReadOnly Property Range(address As String) As Range
            Get
                Return New Range(_sheet.Range(address))
            End Get
        End Property

        ''' <summary>From the first to the last cell with content; A1 on an empty sheet.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Return New Range(If(_sheet.RangeUsed(), _sheet.Range("A1")))
            End Get
        End Property

        ''' <summary>One cell; the column is a number or letters ("C", "AP").</summary>
        Public ReadOnly Property Cells(row As Integer, column As Object) As Range
            Get
                Dim cell = If(TypeOf column Is String, _sheet.Cell(row, CStr(column)), _sheet.Cell(row, CInt(column)))
                Return New Range(cell.AsRange())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' As in Excel, a one-cell range gives its value, a larger one a 2-D array with both bounds
    ''' starting at 1. Empty cells give Nothing, numbers Double, text String. Value gives dates as
    ''' Date, Value2 as Double (the OLE date number).
    ''' </summary>
    Public Class Range
        Private ReadOnly _range As IXLRange

        Friend Sub New(range As IXLRange)
            _range = range
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return Read(False)
            End Get
        End Property

        Public ReadOnly Property Value2 As Object
            Get
                Return Read(True)
            End Get
        End Property

        Private Function Read(value2 As Boolean) As Object
            Dim rows = _range.RowCount(), cols = _range.ColumnCount()
            If rows = 1 AndAlso cols = 1 Then Return CellValue(_range.FirstCell().Value, value2)
            Dim result = Array.CreateInstance(GetType(Object), {rows, cols}, {1, 1})
            For r = 1 To rows
                For c = 1 To cols
                    result.SetValue(CellValue(_range.Cell(r, c).Value, value2), r, c)
                Next
            Next
            Return result
        End Function

        Private Shared Function CellValue(v As XLCellValue, value2 As Boolean) As Object
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return v.GetBoolean()
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Text : Return v.GetText()
                Case XLDataType.DateTime : Return If(value2, CObj(v.GetDateTime().ToOADate()), v.GetDateTime())
                Case XLDataType.TimeSpan : Return v.GetTimeSpan().TotalDays
                Case Else : Return v.ToString()
            End Select
        End Function
    End Class

End Namespace
