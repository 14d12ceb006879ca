' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>A picture pasted onto a sheet, with the cell its top left corner sits on.</summary>
    Friend Class PastedPicture
        Friend ReadOnly Row As Integer
        Friend ReadOnly Column As Integer
        Friend ReadOnly Bytes As Byte()

        Friend Sub New(row As Integer, column As Integer, bytes As Byte())
            Me.Row = row
            Me.Column = column
            Me.Bytes = bytes
        End Sub
    End Class

    ''' <summary>
    ''' A sheet of a workbook: its name, the cells given to it (by row and column, from 1), the
    ''' selected cell and the pictures pasted onto it.
    ''' </summary>
    Public Class Worksheet

        Private ReadOnly _book As Workbook
        ' Key: row << 20 Or column. Empty cells are not kept.
        Friend ReadOnly CellValues As New SortedDictionary(Of Long, Object)()
        Friend ReadOnly Pictures As New List(Of PastedPicture)()
        Friend SelectedRow As Integer = 1
        Friend SelectedColumn As Integer = 1

        Friend Sub New(book As Workbook, name As String)
            _book = book
            Me.Name = name
        End Sub

        ''' <summary>The name on the sheet's tab.</summary>
        Public Property Name As String

        ''' <summary>All rows of the sheet; its Cells(row, column) are the sheet's cells.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>Makes this the workbook's active sheet (the one shown when the file opens).</summary>
        Public Sub Activate()
            _book.ActiveSheet = Me
        End Sub

        ''' <summary>Removes the sheet from its workbook.</summary>
        Public Sub Delete()
            _book.SheetList.Remove(Me)
        End Sub

        ''' <summary>
        ''' Places the picture on the clipboard at the selected cell. The picture is read as PNG
        ''' bytes under the clipboard format "PNG", where C1Chart.SaveImage puts them.
        ''' </summary>
        Public Sub Paste()
            Dim png As MemoryStream = DirectCast(Clipboard.GetData("PNG"), MemoryStream)
            Pictures.Add(New PastedPicture(SelectedRow, SelectedColumn, png.ToArray()))
        End Sub

    End Class

End Namespace
