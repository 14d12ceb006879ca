' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Imports System.Drawing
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

        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384
        Private Shared ReadOnly BadNameChars As Char() = {":"c, "\"c, "/"c, "?"c, "*"c, "["c, "]"c}

        Private _book As Workbook
        Private _name As String
        ' Key: row << 20 Or column. Empty cells are not kept.
        Friend ReadOnly CellValues As New SortedDictionary(Of Long, Object)()
        Friend ReadOnly Pictures As New List(Of PastedPicture)()
        Friend SelectedRow As Integer = 1
        Friend SelectedColumn As Integer = 1

        Friend Sub New(book As Workbook, name As String)
            _book = book
            _name = name
        End Sub

        ''' <summary>
        ''' The name on the sheet's tab. As in Excel, it must be 1 to 31 characters without
        ''' : \ / ? * [ ], and no other sheet of the workbook may have it.
        ''' </summary>
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) OrElse value.Length > 31 OrElse value.IndexOfAny(BadNameChars) >= 0 _
                        OrElse value.StartsWith("'") OrElse value.EndsWith("'") Then
                    Throw New ArgumentException("""" & value & """ cannot name a sheet.", NameOf(value))
                End If
                Dim other As Worksheet = If(_book Is Nothing, Nothing, _book.FindSheet(value))
                If other IsNot Nothing AndAlso other IsNot Me Then
                    Throw New ArgumentException("Another sheet is already named """ & value & """.", NameOf(value))
                End If
                _name = value
            End Set
        End Property

        ''' <summary>All rows of the sheet; its Cells(row, column) are the sheet's cells.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        ''' <summary>Makes this the workbook's active sheet (the one shown when the file opens).</summary>
        Public Sub Activate()
            CheckInBook()
            _book.ActiveSheet = Me
        End Sub

        ''' <summary>Removes the sheet from its workbook. The last sheet cannot go.</summary>
        Public Sub Delete()
            CheckInBook()
            Dim list As List(Of Worksheet) = _book.SheetList
            If list.Count = 1 Then Throw New InvalidOperationException("A workbook must keep at least one sheet.")
            Dim i As Integer = list.IndexOf(Me)
            list.RemoveAt(i)
            If _book.ActiveSheet Is Me Then _book.ActiveSheet = list(Math.Min(i, list.Count - 1))
            _book = Nothing
        End Sub

        ''' <summary>
        ''' Places the picture on the clipboard at the selected cell. The picture is read as PNG
        ''' bytes under the clipboard format "PNG", or else as the clipboard's bitmap.
        ''' </summary>
        Public Sub Paste()
            CheckInBook()
            Dim bytes As Byte() = ClipboardPicture()
            If bytes Is Nothing OrElse bytes.Length = 0 Then
                Throw New InvalidOperationException("The clipboard holds no picture to paste.")
            End If
            Pictures.Add(New PastedPicture(SelectedRow, SelectedColumn, bytes))
        End Sub

        Private Shared Function ClipboardPicture() As Byte()
            Dim data As Object = Nothing
            Try
                data = Clipboard.GetData("PNG")
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
            Dim bytes As Byte() = ToBytes(data)
            If bytes IsNot Nothing Then Return bytes
            Dim image As Image = Nothing
            Try
                image = Clipboard.GetImage()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
            Return ToBytes(image)
        End Function

        Private Shared Function ToBytes(data As Object) As Byte()
            If TypeOf data Is Byte() Then Return DirectCast(DirectCast(data, Byte()).Clone(), Byte())
            If TypeOf data Is MemoryStream Then Return DirectCast(data, MemoryStream).ToArray()
            If TypeOf data Is Stream Then
                Dim s As Stream = DirectCast(data, Stream)
                If s.CanSeek Then s.Position = 0
                Using copy As New MemoryStream()
                    s.CopyTo(copy)
                    Return copy.ToArray()
                End Using
            End If
            If TypeOf data Is Image Then
                Using copy As New MemoryStream()
                    DirectCast(data, Image).Save(copy, Imaging.ImageFormat.Png)
                    Return copy.ToArray()
                End Using
            End If
            Return Nothing
        End Function

        Friend Sub CheckInBook()
            If _book Is Nothing Then Throw New InvalidOperationException("The sheet """ & _name & """ was deleted.")
        End Sub

    End Class

End Namespace
