' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Either one cell of a sheet or all of its rows (Worksheet.Rows), whose Cells(row, column)
    ''' are the sheet's cells, 1-based.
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
        ''' Get: the cell at (row, column) of the sheet, as a Range. Set: that cell's value, as
        ''' Excel does for `Cells(row, column) = x`.
        ''' </summary>
        Default Public Property Item(RowIndex As Integer, ColumnIndex As Integer) As Object
            Get
                Return New Range(_sheet, RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                Dim cell As New Range(_sheet, RowIndex, ColumnIndex)
                cell.Value = value
            End Set
        End Property

        ''' <summary>
        ''' The cell's value: text stays text (but numeric text becomes a number), numbers are kept
        ''' as Double, as Excel holds numbers. Nothing, DBNull or "" leave the cell empty.
        ''' </summary>
        Public WriteOnly Property Value As Object
            Set(value As Object)
                Dim k As Long = (CLng(_row) << 20) Or _column
                Dim v As Object = Normalize(value)
                If v Is Nothing Then
                    _sheet.CellValues.Remove(k)
                Else
                    _sheet.CellValues(k) = v
                End If
            End Set
        End Property

        ''' <summary>Makes this cell the sheet's selected cell, where Paste puts a picture.</summary>
        Public Sub [Select]()
            _sheet.SelectedRow = _row
            _sheet.SelectedColumn = _column
        End Sub

        Private Shared Function Normalize(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is String Then
                ' As Excel does, text that reads as a number in the current culture becomes one.
                Dim d As Double
                If Double.TryParse(CStr(value), Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, d) Then Return d
                Return If(CStr(value) = "", Nothing, value)
            End If
            Return Convert.ToDouble(value, Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
