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
        ' Number for the next default sheet name; Excel counts on and does not reuse numbers.
        Private _nextSheetNumber As Integer = 1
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
            Dim name As String
            Do
                name = "Sheet" & _nextSheetNumber
                _nextSheetNumber += 1
            Loop While FindSheet(name) IsNot Nothing
            Return New Worksheet(Me, name)
        End Function

        Friend Function FindSheet(name As String) As Worksheet
            For Each s As Worksheet In SheetList
                If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Writes the workbook as .xlsx: the sheets in order with their names, the cells with
        ''' their values (numbers as numbers, text as text) and the pasted pictures anchored at the
        ''' cells that were selected when they were pasted. A name without extension gets ".xlsx".
        ''' </summary>
        Public Sub SaveAs(FileName As Object)
            If FileName Is Nothing OrElse TypeOf FileName Is DBNull OrElse CStr(FileName) = "" Then
                Throw New ArgumentException("SaveAs needs a file name.", NameOf(FileName))
            End If
            Dim path As String = CStr(FileName)
            If System.IO.Path.GetExtension(path) = "" Then path &= ".xlsx"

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
                    wb.SaveAs(path)
                End Using
            Finally
                For Each ms As MemoryStream In streams
                    ms.Dispose()
                Next
            End Try
        End Sub

        ' The value as the .xlsx cell holds it. Only empty, text, numbers, truth values, dates and
        ' times reach here (Range.Value keeps nothing else).
        Private Shared Function ToCellValue(value As Object) As XLCellValue
            Select Case True
                Case TypeOf value Is String
                    Return CStr(value)
                Case TypeOf value Is Boolean
                    Return CBool(value)
                Case TypeOf value Is DateTime
                    Return CDate(value)
                Case TypeOf value Is TimeSpan
                    Return DirectCast(value, TimeSpan)
                Case Else
                    ' Excel has no NaN or infinity; such a cell shows #NUM!.
                    Dim d As Double = CDbl(value)
                    If Double.IsNaN(d) OrElse Double.IsInfinity(d) Then Return XLError.NumberInvalid
                    Return d
            End Select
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

        ''' <summary>The sheet at a position counted from 1, or the sheet with the given name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found As Worksheet = _book.FindSheet(CStr(Index))
                    If found Is Nothing Then Throw New ArgumentException("No sheet is named """ & CStr(Index) & """.", NameOf(Index))
                    Return found
                End If
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > _book.SheetList.Count Then
                    Throw New ArgumentOutOfRangeException(NameOf(Index), i, "The workbook has " & _book.SheetList.Count & " sheets.")
                End If
                Return _book.SheetList(i - 1)
            End Get
        End Property

        ''' <summary>
        ''' Inserts a new sheet before Before or after After (one of them, or neither: then
        ''' before the active sheet). The new sheet becomes the active one and is returned.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Worksheet
            If Before IsNot Nothing AndAlso After IsNot Nothing Then
                Throw New ArgumentException("Add takes Before or After, not both.")
            End If
            Dim position As Integer
            If After IsNot Nothing Then
                position = IndexOf(After, NameOf(After)) + 1
            ElseIf Before IsNot Nothing Then
                position = IndexOf(Before, NameOf(Before))
            Else
                position = Math.Max(0, _book.SheetList.IndexOf(_book.ActiveSheet))
            End If
            Dim sheet As Worksheet = _book.NewSheet()
            _book.SheetList.Insert(position, sheet)
            _book.ActiveSheet = sheet
            Return sheet
        End Function

        Private Function IndexOf(sheet As Object, argument As String) As Integer
            Dim ws As Worksheet = TryCast(sheet, Worksheet)
            Dim i As Integer = If(ws Is Nothing, -1, _book.SheetList.IndexOf(ws))
            If i < 0 Then Throw New ArgumentException("Not a sheet of this workbook.", argument)
            Return i
        End Function

    End Class

End Namespace
