' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Either one cell of a sheet or all of its rows (Worksheet.Rows). Cells(row, column) counts
    ''' from the range's top left cell, 1-based.
    ''' </summary>
    Public Class Range

        Private ReadOnly _sheet As Worksheet
        ' 0, 0 for all rows of the sheet; otherwise the cell.
        Private ReadOnly _row As Integer
        Private ReadOnly _column As Integer

        Friend Sub New(sheet As Worksheet, row As Integer, column As Integer)
            _sheet = sheet
            _row = row
            _column = column
        End Sub

        ''' <summary>The cells of this range, to be indexed as Cells(row, column).</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Get: the cell at (row, column) of this range, as a Range. Set: that cell's value, as
        ''' Excel does for `Cells(row, column) = x`.
        ''' </summary>
        Default Public Property Item(RowIndex As Integer, ColumnIndex As Integer) As Object
            Get
                Return CellAt(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                CellAt(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Private Function CellAt(rowIndex As Integer, columnIndex As Integer) As Range
            Dim r As Integer = Math.Max(_row, 1) + rowIndex - 1
            Dim c As Integer = Math.Max(_column, 1) + columnIndex - 1
            If r < 1 OrElse r > Worksheet.MaxRows Then Throw New ArgumentOutOfRangeException(NameOf(rowIndex), rowIndex, "The row is outside the sheet.")
            If c < 1 OrElse c > Worksheet.MaxColumns Then Throw New ArgumentOutOfRangeException(NameOf(columnIndex), columnIndex, "The column is outside the sheet.")
            Return New Range(_sheet, r, c)
        End Function

        ''' <summary>
        ''' The cell's value as given: text stays text (but numeric text becomes a number), numbers stay numbers (any numeric type is
        ''' kept as Double, as Excel holds numbers), Boolean and Date stay so. Nothing, DBNull or ""
        ''' leave the cell empty; reading an empty cell gives Nothing. A Range given as the value
        ''' gives its value. Other objects are kept as their text.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                _sheet.CellValues.TryGetValue(Key(), v)
                Return v
            End Get
            Set(value As Object)
                Dim k As Long = Key()
                Dim v As Object = Normalize(value)
                If v Is Nothing Then
                    _sheet.CellValues.Remove(k)
                Else
                    _sheet.CellValues(k) = v
                End If
            End Set
        End Property

        ''' <summary>Makes this cell the sheet's selected cell, where Paste puts a picture.</summary>
        Public Function [Select]() As Object
            Key()
            _sheet.CheckInBook()
            _sheet.SelectedRow = _row
            _sheet.SelectedColumn = _column
            Return True
        End Function

        Private Function Key() As Long
            If _row = 0 Then Throw New NotSupportedException("This stand-in reads, writes and selects single cells only.")
            Return (CLng(_row) << 20) Or _column
        End Function

        Private Shared Function Normalize(value As Object) As Object
            If TypeOf value Is Range Then value = DirectCast(value, Range).Value
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.String
                    ' As Excel does, text that reads as a number in the current culture becomes one.
                    Dim d As Double
                    If Double.TryParse(CStr(value), Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, d) Then Return d
                    Return If(CStr(value) = "", Nothing, value)
                Case TypeCode.Char
                    Return CStr(value)
                Case TypeCode.Boolean, TypeCode.DateTime
                    Return value
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ToDouble(value, Globalization.CultureInfo.InvariantCulture)
                Case Else
                    If TypeOf value Is TimeSpan Then Return value
                    Return value.ToString()
            End Select
        End Function

    End Class

End Namespace
