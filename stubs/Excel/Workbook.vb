' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' A workbook held in memory: its sheets in order, each with its cells and pasted pictures.
    ''' SaveAs writes it as an .xlsx file.
    ''' </summary>
    Public Class Workbook

        Friend ReadOnly SheetList As New List(Of Worksheet)()
        Friend ActiveSheet As Worksheet
        ' Number of the last default sheet name; Excel counts on and does not reuse numbers.
        Private _sheetNumber As Integer
        Private ReadOnly _worksheets As Sheets

        Friend Sub New()
            _worksheets = New Sheets(Me)
            For i As Integer = 1 To 3
                SheetList.Add(NewSheet())
            Next
            ActiveSheet = SheetList(0)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _worksheets
            End Get
        End Property

        Friend Function NewSheet() As Worksheet
            _sheetNumber += 1
            Return New Worksheet(Me, "Sheet" & _sheetNumber)
        End Function

        ''' <summary>
        ''' Writes the workbook as .xlsx: the sheets in order with their names, the cells with
        ''' their values (numbers as numbers, text as text) and the pasted pictures anchored at the
        ''' cells that were selected when they were pasted.
        ''' </summary>
        Public Sub SaveAs(FileName As Object)
            Dim streams As New List(Of MemoryStream)()
            Try
                Using wb As New XLWorkbook()
                    For Each sheet As Worksheet In SheetList
                        Dim ws As IXLWorksheet = wb.Worksheets.Add(sheet.Name)
                        For Each entry As KeyValuePair(Of Long, Object) In sheet.CellValues
                            Dim row As Integer = CInt(entry.Key >> 20)
                            Dim column As Integer = CInt(entry.Key And &HFFFFFL)
                            ws.Cell(row, column).Value = ToCellValue(entry.Value)
                        Next
                        For Each pic As PastedPicture In sheet.Pictures
                            Dim ms As New MemoryStream(pic.Bytes, False)
                            streams.Add(ms)
                            ws.AddPicture(ms).MoveTo(ws.Cell(pic.Row, pic.Column))
                        Next
                        Dim active As Boolean = sheet Is ActiveSheet
                        ws.TabActive = active
                        ws.TabSelected = active
                    Next
                    wb.SaveAs(CStr(FileName))
                End Using
            Finally
                For Each ms As MemoryStream In streams
                    ms.Dispose()
                Next
            End Try
        End Sub

        ' The value as the .xlsx cell holds it: text or a number (Range.Value keeps nothing else).
        Private Shared Function ToCellValue(value As Object) As XLCellValue
            If TypeOf value Is String Then Return CStr(value)
            ' Excel has no NaN or infinity; such a cell shows #NUM!.
            Dim d As Double = CDbl(value)
            If Double.IsNaN(d) OrElse Double.IsInfinity(d) Then Return XLError.NumberInvalid
            Return d
        End Function

    End Class

    ''' <summary>The sheets of a workbook, counted from 1.</summary>
    Public Class Sheets

        Private ReadOnly _book As Workbook

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _book.SheetList.Count
            End Get
        End Property

        ''' <summary>The sheet at a position counted from 1.</summary>
        Default Public ReadOnly Property Item(Index As Integer) As Worksheet
            Get
                Return _book.SheetList(Index - 1)
            End Get
        End Property

        ''' <summary>
        ''' Inserts a new sheet before Before or after After (one of them, or neither: then
        ''' before the active sheet). The new sheet becomes the active one and is returned.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Worksheet
            Dim list As List(Of Worksheet) = _book.SheetList
            Dim position As Integer
            If After IsNot Nothing Then
                position = list.IndexOf(After) + 1
            ElseIf Before IsNot Nothing Then
                position = list.IndexOf(Before)
            Else
                position = list.IndexOf(_book.ActiveSheet)
            End If
            Dim sheet As Worksheet = _book.NewSheet()
            list.Insert(position, sheet)
            _book.ActiveSheet = sheet
            Return sheet
        End Function

    End Class

End Namespace
