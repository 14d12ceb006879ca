' A stand-in for the ComponentOne FlexGrid control, written for this project on Windows Forms'
' DataGridView. It is not the vendor's library: it has only the members that this program's
' forms use.
'
' Addressing as the callers use it: row 0 is the header row (the column captions), data rows
' start at 1 (grid row r = DataGridView row r - 1 = bound table row r - 1); columns count from 0.
'
' ColumnInfo is a plain string of "key=value" parts separated by ";":
'   Cols=3;Fixed=0;Captions=A|B|C;Widths=80|100|*;ReadOnly=0
' Cols = number of columns (ignored when the grid is bound: the bound table gives them),
' Fixed = number of leading fixed (grey, read-only, frozen) columns, Captions = header texts,
' Widths = pixel widths ("*" fills the rest), ReadOnly = indexes of read-only columns.
' StyleInfo is kept as given and not read.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Public Enum AllowSortingEnum
        None
        Free
    End Enum

    Public Enum AllowDraggingEnum
        None
        Columns
        Rows
        Both
    End Enum

    Public Enum AllowResizingEnum
        None
        Columns
        Rows
        Both
    End Enum

    Public Enum HighLightEnum
        Never
        Always
        WithFocus
    End Enum

    ''' <summary>Horizontal part first ("General" = left), vertical part second.</summary>
    Public Enum TextAlignEnum
        LeftTop
        LeftCenter
        LeftBottom
        CenterTop
        CenterCenter
        CenterBottom
        RightTop
        RightCenter
        RightBottom
        GeneralTop
        GeneralCenter
        GeneralBottom
    End Enum

    ''' <summary>
    ''' Carries no Row, Col or Cancel here, unlike the library's RowColEventArgs, so StartEdit and
    ''' AfterEdit handlers cannot tell which cell is meant, and a StartEdit handler cannot stop the
    ''' edit.
    ''' </summary>
    Public Class RowColEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Holds only Col and Cancel; the library's ValidateEditEventArgs also gives the Row.
    ''' </summary>
    Public Class ValidateEditEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal col As Integer)
            Me.Col = col
        End Sub
        Public ReadOnly Property Col() As Integer
        ''' <summary>True keeps the cell's old value.</summary>
        Public Property Cancel() As Boolean
    End Class

    Public Class KeyEditEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal keyCode As Keys)
            Me.KeyCode = keyCode
        End Sub
        Public ReadOnly Property KeyCode() As Keys
    End Class

    ''' <summary>
    ''' Holds only Handled; the library's KeyPressEditEventArgs also gives the KeyChar, Row and Col,
    ''' so a handler here cannot see which key was pressed.
    ''' </summary>
    Public Class KeyPressEditEventArgs
        Inherits EventArgs
        Public Property Handled() As Boolean
    End Class

    ''' <summary>A named cell style. Cells given the style share it, so later changes show in
    ''' them.</summary>
    Public Class CellStyle
        Friend ReadOnly Inner As New DataGridViewCellStyle()
        Private _align As TextAlignEnum = TextAlignEnum.GeneralCenter

        Public Property ForeColor() As Color
            Get
                Return Inner.ForeColor
            End Get
            Set(ByVal value As Color)
                Inner.ForeColor = value
                Inner.SelectionForeColor = value
            End Set
        End Property

        Public Property TextAlign() As TextAlignEnum
            Get
                Return _align
            End Get
            Set(ByVal value As TextAlignEnum)
                _align = value
                Inner.Alignment = ToAlignment(value)
            End Set
        End Property

        Private Shared Function ToAlignment(ByVal a As TextAlignEnum) As DataGridViewContentAlignment
            Select Case a
                Case TextAlignEnum.LeftTop, TextAlignEnum.GeneralTop : Return DataGridViewContentAlignment.TopLeft
                Case TextAlignEnum.LeftBottom, TextAlignEnum.GeneralBottom : Return DataGridViewContentAlignment.BottomLeft
                Case TextAlignEnum.CenterTop : Return DataGridViewContentAlignment.TopCenter
                Case TextAlignEnum.CenterCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case TextAlignEnum.CenterBottom : Return DataGridViewContentAlignment.BottomCenter
                Case TextAlignEnum.RightTop : Return DataGridViewContentAlignment.TopRight
                Case TextAlignEnum.RightCenter : Return DataGridViewContentAlignment.MiddleRight
                Case TextAlignEnum.RightBottom : Return DataGridViewContentAlignment.BottomRight
                ' All three General values put the text on the left here; in the library, General
                ' puts text on the left and numbers on the right.
                Case Else : Return DataGridViewContentAlignment.MiddleLeft
            End Select
        End Function

        Friend Sub CopyFrom(ByVal other As CellStyle)
            Inner.ApplyStyle(other.Inner)
            _align = other._align
        End Sub
    End Class

    Public Class CellStyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)

        Public Function Add(ByVal name As String) As CellStyle
            Dim s As New CellStyle()
            _styles(name) = s
            Return s
        End Function

        ''' <summary>Adds a style that starts with the settings of basedOn.</summary>
        Public Function Add(ByVal name As String, ByVal basedOn As CellStyle) As CellStyle
            Dim s = Add(name)
            s.CopyFrom(basedOn)
            Return s
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
            Get
                Return _styles(name)
            End Get
        End Property
    End Class

    ''' <summary>A block of cells, rows r1..r2 and columns c1..c2 (grid addressing).</summary>
    Public Class CellRange
        ''' <summary>
        ''' CellRange is a class here, so copies of it share these fields; the library's CellRange
        ''' is a structure and is copied on assignment.
        ''' </summary>
        Public r1 As Integer
        Public c1 As Integer
        Public r2 As Integer
        Public c2 As Integer
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            _grid = grid
            Me.r1 = r1 : Me.c1 = c1 : Me.r2 = r2 : Me.c2 = c2
        End Sub

        ''' <summary>Styles every cell of the range.</summary>
        Public WriteOnly Property Style() As CellStyle
            Set(ByVal value As CellStyle)
                For r = r1 To r2
                    For c = c1 To c2
                        _grid.StyleCell(r, c, value)
                    Next
                Next
            End Set
        End Property

        ''' <summary>The value of the first cell.</summary>
        Public ReadOnly Property Data() As Object
            Get
                ' Data can only be read here; in the library it can also be set.
                Return _grid(r1, c1)
            End Get
        End Property
    End Class

    ''' <summary>A column of the grid (looked up by index each time).</summary>
    Public Class Column
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _index As Integer

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal index As Integer)
            _grid = grid
            _index = index
        End Sub

        ''' <summary>The header text (row 0).</summary>
        Public WriteOnly Property Caption() As String
            Set(ByVal value As String)
                _grid(0, _index) = value
            End Set
        End Property

        ''' <summary>"A|B|C" gives the column a drop-down list; Nothing or "" removes it.</summary>
        Public Property ComboList() As String
            Get
                Return _grid.GetComboList(_index)
            End Get
            Set(ByVal value As String)
                ' Every non-empty string is split on "|" into fixed items here; the library's
                ' other forms (a leading "|" for an editable list, "..." for a button) are not
                ' understood and become plain list items.
                _grid.SetComboList(_index, value)
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return New Column(_grid, index)
            End Get
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Number of rows including the header row 0. Setting it has no effect on a
        ''' bound grid.</summary>
        Public WriteOnly Property Count() As Integer
            Set(ByVal value As Integer)
                ' Adds value - 1 new rows to those already there rather than making the total
                ' value; the library's Count sets the total and removes rows when it shrinks.
                _grid.SetRowCount(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Built on DataGridView, so all of that class's members are also reachable on this grid; the
    ''' library's grid is not a DataGridView, so code using those members will not carry over.
    ''' </summary>
    Public Class C1FlexGrid
        Inherits DataGridView

        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _styles As New CellStyleCollection()
        Private _columnInfo As String = ""
        Private _fixed As Integer
        Private ReadOnly _captions As New Dictionary(Of Integer, String)
        Private ReadOnly _widths As New Dictionary(Of Integer, String)
        Private ReadOnly _readOnlyCols As New List(Of Integer)
        Private ReadOnly _comboLists As New Dictionary(Of Integer, String)
        Private _highLight As HighLightEnum = HighLightEnum.WithFocus
        Private _extendLastCol As Boolean
        Private _revert As Boolean
        Private _validated As Boolean
        Private _inError As Boolean
        Private _editOpen As Boolean
        Private _oldValue As Object
        Private _replacing As Boolean
        Private ReadOnly _hooked As New List(Of Control)

        Public Event StartEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
        Public Event AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs)
        Public Event ValidateEdit(ByVal sender As Object, ByVal e As ValidateEditEventArgs)
        Public Event KeyDownEdit(ByVal sender As Object, ByVal e As KeyEditEventArgs)
        Public Event KeyPressEdit(ByVal sender As Object, ByVal e As KeyPressEditEventArgs)

        Public Sub New()
            _rows = New RowCollection(Me)
            _cols = New ColumnCollection(Me)
            RowHeadersVisible = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AllowUserToOrderColumns = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            BackgroundColor = SystemColors.Window
            ApplyHighLight()
        End Sub

#Region "Designer properties"
        Public Property ColumnInfo() As String
            Get
                Return _columnInfo
            End Get
            Set(ByVal value As String)
                _columnInfo = value
                ParseColumnInfo(value)
            End Set
        End Property

        Public Property StyleInfo() As String = ""
        ''' <summary>
        ''' ShowErrors and UseCompatibleTextRendering are only stored and never read here; in the
        ''' library, ShowErrors shows the data source's row and column errors in the grid.
        ''' </summary>
        Public Property ShowErrors() As Boolean
        Public Property UseCompatibleTextRendering() As Boolean
        ''' <summary>
        ''' AllowSorting and AllowDragging are only stored here: ApplyColumnSettings makes every
        ''' column NotSortable, and AllowUserToOrderColumns stays False, unlike the library, where
        ''' these settings let the user sort by the header or drag columns and rows.
        ''' </summary>
        Public Property AllowSorting() As AllowSortingEnum = AllowSortingEnum.None
        Public Property AllowDragging() As AllowDraggingEnum = AllowDraggingEnum.None

        Public Property AllowResizing() As AllowResizingEnum
            Get
                If AllowUserToResizeColumns Then Return If(AllowUserToResizeRows, AllowResizingEnum.Both, AllowResizingEnum.Columns)
                Return If(AllowUserToResizeRows, AllowResizingEnum.Rows, AllowResizingEnum.None)
            End Get
            Set(ByVal value As AllowResizingEnum)
                AllowUserToResizeColumns = (value = AllowResizingEnum.Columns OrElse value = AllowResizingEnum.Both)
                AllowUserToResizeRows = (value = AllowResizingEnum.Rows OrElse value = AllowResizingEnum.Both)
            End Set
        End Property

        Public Property AllowEditing() As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Property ExtendLastCol() As Boolean
            Get
                Return _extendLastCol
            End Get
            Set(ByVal value As Boolean)
                _extendLastCol = value
                ApplyColumnSettings()
            End Set
        End Property

        Public Property HighLight() As HighLightEnum
            Get
                Return _highLight
            End Get
            Set(ByVal value As HighLightEnum)
                _highLight = value
                ApplyHighLight()
            End Set
        End Property

        Public ReadOnly Property Styles() As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public Shadows ReadOnly Property Rows() As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols() As ColumnCollection
            Get
                Return _cols
            End Get
        End Property
#End Region

#Region "Columns and rows"
        ''' <summary>Reads ColumnInfo (set once, before the grid is bound) and makes its
        ''' columns.</summary>
        Private Sub ParseColumnInfo(ByVal info As String)
            Dim count As Integer
            For Each part As String In info.Split(";"c)
                Dim eq = part.IndexOf("="c)
                Dim key = part.Substring(0, eq).Trim().ToLowerInvariant()
                Dim val = part.Substring(eq + 1)
                Select Case key
                    Case "cols" : count = CInt(val)
                    Case "fixed" : _fixed = CInt(val)
                    Case "captions"
                        Dim a = val.Split("|"c)
                        For i = 0 To a.Length - 1
                            _captions(i) = a(i)
                        Next
                    Case "widths"
                        Dim a = val.Split("|"c)
                        For i = 0 To a.Length - 1
                            _widths(i) = a(i).Trim()
                        Next
                    Case "readonly"
                        For Each s As String In val.Split("|"c)
                            _readOnlyCols.Add(CInt(s))
                        Next
                End Select
            Next
            For i = 0 To count - 1
                Dim c As New DataGridViewTextBoxColumn()
                c.Name = "Col" & i
                c.HeaderText = ""
                MyBase.Columns.Add(c)
            Next
        End Sub

        Friend Sub SetRowCount(ByVal value As Integer)
            If DataSource Is Nothing Then MyBase.Rows.Add(value - 1)
        End Sub

        ''' <summary>Applies captions, widths, fixed and read-only columns to the columns that
        ''' exist.</summary>
        Private Sub ApplyColumnSettings()
            Dim n = MyBase.Columns.Count
            For i = 0 To n - 1
                Dim c = MyBase.Columns(i)
                c.SortMode = DataGridViewColumnSortMode.NotSortable
                Dim cap As String = Nothing
                If _captions.TryGetValue(i, cap) Then c.HeaderText = cap
                Dim w As String = Nothing
                Dim fill = (_extendLastCol AndAlso i = n - 1)
                If _widths.TryGetValue(i, w) Then
                    If w = "*" Then
                        fill = True
                    Else
                        c.Width = CInt(w)
                    End If
                End If
                c.AutoSizeMode = If(fill, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                c.ReadOnly = (i < _fixed) OrElse _readOnlyCols.Contains(i)
                If i < _fixed Then
                    c.Frozen = True
                    c.DefaultCellStyle.BackColor = SystemColors.Control
                End If
            Next
        End Sub

        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            If Not _replacing Then ApplyColumnSettings()
        End Sub

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            If DataSource IsNot Nothing Then
                ' Columns made from ColumnInfo give way to the bound table's columns.
                For i = MyBase.Columns.Count - 1 To 0 Step -1
                    If MyBase.Columns(i).DataPropertyName = "" Then MyBase.Columns.RemoveAt(i)
                Next
            End If
            MyBase.OnDataSourceChanged(e)
        End Sub

        ''' <summary>Binds now when the grid has a data source but has not made its columns yet
        ''' (DataGridView binds only when shown), so that the grid can be read before it is
        ''' shown.</summary>
        Private Sub EnsureBound()
            If DataSource IsNot Nothing AndAlso MyBase.Columns.Count = 0 AndAlso BindingContext IsNot Nothing Then
                Dim ds = DataSource
                MyBase.DataSource = Nothing
                MyBase.DataSource = ds
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureBound()
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If _replacing Then Return
            ' A new binding may put columns made by this grid (drop-down lists) first: grid column
            ' c must be table column c, so the columns are put back in the table's order.
            Dim table = DirectCast(DataSource, DataSet).Tables(DataMember)
            _replacing = True
            Try
                For i = 0 To Math.Min(table.Columns.Count, MyBase.Columns.Count) - 1
                    Dim name = table.Columns(i).ColumnName
                    For j = i + 1 To MyBase.Columns.Count - 1
                        If MyBase.Columns(i).DataPropertyName = name Then Exit For
                        If MyBase.Columns(j).DataPropertyName = name Then
                            Dim c = MyBase.Columns(j)
                            MyBase.Columns.RemoveAt(j)
                            MyBase.Columns.Insert(i, c)
                            Exit For
                        End If
                    Next
                Next
            Finally
                _replacing = False
            End Try
            ApplyColumnSettings()
            ' Columns made again by a new binding get their drop-down lists back.
            For Each k As Integer In New List(Of Integer)(_comboLists.Keys)
                If k < MyBase.Columns.Count AndAlso Not TypeOf MyBase.Columns(k) Is DataGridViewComboBoxColumn Then ApplyComboList(k)
            Next
        End Sub

        Friend Function GetComboList(ByVal col As Integer) As String
            Dim s As String = Nothing
            _comboLists.TryGetValue(col, s)
            Return s
        End Function

        Friend Sub SetComboList(ByVal col As Integer, ByVal list As String)
            If String.IsNullOrEmpty(list) Then
                _comboLists.Remove(col)
            Else
                _comboLists(col) = list
            End If
            EnsureBound()
            ApplyComboList(col)
        End Sub

        ''' <summary>Gives column col a drop-down list column (or a text column again) with the same
        ''' binding, caption, width and values.</summary>
        Private Sub ApplyComboList(ByVal col As Integer)
            Dim list As String = Nothing
            _comboLists.TryGetValue(col, list)
            Dim old = MyBase.Columns(col)
            If list Is Nothing AndAlso Not TypeOf old Is DataGridViewComboBoxColumn Then Return
            Dim nc As DataGridViewColumn
            If list IsNot Nothing Then
                Dim cc As New DataGridViewComboBoxColumn()
                cc.Items.AddRange(list.Split("|"c))
                cc.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox
                nc = cc
            Else
                nc = New DataGridViewTextBoxColumn()
            End If
            If IsCurrentCellInEditMode Then EndEdit()
            nc.Name = old.Name
            nc.HeaderText = old.HeaderText
            nc.DataPropertyName = old.DataPropertyName
            nc.Width = old.Width
            nc.ReadOnly = old.ReadOnly
            nc.SortMode = DataGridViewColumnSortMode.NotSortable
            nc.AutoSizeMode = old.AutoSizeMode
            _replacing = True
            Try
                MyBase.Columns.RemoveAt(col)
                MyBase.Columns.Insert(col, nc)
            Finally
                _replacing = False
            End Try
        End Sub

#End Region

#Region "Data"
        ''' <summary>The value at (row, col); row 0 gives the caption.</summary>
        Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row = 0 Then Return MyBase.Columns(col).HeaderText
                Return MyBase.Rows(row - 1).Cells(col).Value
            End Get
            Set(ByVal value As Object)
                SetData(row, col, value)
            End Set
        End Property

        Public Sub SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            If row = 0 Then
                _captions(col) = CStr(value)
                MyBase.Columns(col).HeaderText = CStr(value)
            Else
                MyBase.Rows(row - 1).Cells(col).Value = value
            End If
        End Sub

        Public Function GetCellRange(ByVal row As Integer, ByVal col As Integer) As CellRange
            Return New CellRange(Me, row, col, row, col)
        End Function

        Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ''' <summary>Gives one cell a style; row 0 styles the caption.</summary>
        Friend Sub StyleCell(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
            If row = 0 Then
                MyBase.Columns(col).HeaderCell.Style = style.Inner
            Else
                MyBase.Rows(row - 1).Cells(col).Style = style.Inner
            End If
        End Sub
#End Region

#Region "Cursor, selection and editing"
        ''' <summary>The current row (grid addressing), -1 when there is none.</summary>
        Public ReadOnly Property Row() As Integer
            Get
                ' Row and Col can only be read here; in the library, setting them moves the
                ' cursor.
                EnsureBound()
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex + 1
            End Get
        End Property

        ''' <summary>The current column, -1 when there is none.</summary>
        Public ReadOnly Property Col() As Integer
            Get
                EnsureBound()
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.ColumnIndex
            End Get
        End Property

        ''' <summary>The column of the selection's corner opposite the current cell.</summary>
        Public ReadOnly Property ColSel() As Integer
            Get
                ' Read-only here; in the library, ColSel can also be set to extend the selection.
                Dim s = Selection
                Return If(Col = s.c1, s.c2, s.c1)
            End Get
        End Property

        ''' <summary>The block of selected cells (r1 &lt;= r2, c1 &lt;= c2).</summary>
        Public ReadOnly Property Selection() As CellRange
            Get
                EnsureBound()
                Dim r1 = Integer.MaxValue, c1 = Integer.MaxValue, r2 = -1, c2 = -1
                For Each cell As DataGridViewCell In SelectedCells
                    r1 = Math.Min(r1, cell.RowIndex + 1) : r2 = Math.Max(r2, cell.RowIndex + 1)
                    c1 = Math.Min(c1, cell.ColumnIndex) : c2 = Math.Max(c2, cell.ColumnIndex)
                Next
                Return New CellRange(Me, r1, c1, r2, c2)
            End Get
        End Property

        ''' <summary>Makes (row, col) the current cell and selects it alone.</summary>
        Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer)
            [Select](row, col, row, col)
        End Sub

        ''' <summary>Makes (row, col) the current cell and selects the block up to (rowSel,
        ''' colSel).</summary>
        Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer, ByVal rowSel As Integer, ByVal colSel As Integer)
            EnsureBound()
            CurrentCell = MyBase.Rows(row - 1).Cells(col)
            ClearSelection()
            ' If rowSel is less than row or colSel is less than col, these loops run zero times,
            ' so after ClearSelection nothing is selected; the library accepts the two corners in
            ' either order.
            For r = row To rowSel
                For c = col To colSel
                    MyBase.Rows(r - 1).Cells(c).Selected = True
                Next
            Next
        End Sub

        ''' <summary>The control editing the current cell, Nothing when no cell is edited.</summary>
        Public ReadOnly Property Editor() As Control
            Get
                Return EditingControl
            End Get
        End Property

        ''' <summary>Starts editing the current cell.</summary>
        Public Sub StartEditing()
            BeginEdit(True)
        End Sub

        ''' <summary>Ends editing, committing the editor's value (ValidateEdit may keep the old
        ''' one).</summary>
        Public Sub FinishEditing()
            EndEdit()
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            RaiseEvent StartEdit(Me, New RowColEventArgs())
            _editOpen = True
            _validated = False
            _revert = False
            _oldValue = BoundRow(e.RowIndex)(MyBase.Columns(e.ColumnIndex).DataPropertyName)
            MyBase.OnCellBeginEdit(e)
        End Sub

        ''' <summary>The table row behind a grid row (only the bound input grids are edited).</summary>
        Private Function BoundRow(ByVal index As Integer) As DataRow
            Return DirectCast(MyBase.Rows(index).DataBoundItem, DataRowView).Row
        End Function

        Private Sub RaiseValidateEdit(ByVal col As Integer)
            If _validated Then Return
            _validated = True
            Dim a As New ValidateEditEventArgs(col)
            RaiseEvent ValidateEdit(Me, a)
            If a.Cancel Then _revert = True
        End Sub

        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            If IsCurrentCellInEditMode AndAlso e.RowIndex >= 0 Then RaiseValidateEdit(e.ColumnIndex)
            MyBase.OnCellValidating(e)
        End Sub

        ''' <summary>Text the column cannot take (letters in a number column) fails when it is
        ''' committed: ValidateEdit is raised first (if it was not), then the edit ends with the
        ''' old value.</summary>
        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            MyBase.OnDataError(False, e)
            If (e.Context And DataGridViewDataErrorContexts.Commit) = 0 OrElse Not IsCurrentCellInEditMode OrElse _inError Then Return
            _inError = True
            Try
                RaiseValidateEdit(e.ColumnIndex)
                _revert = True
                e.Cancel = False
                Dim hadFocus = EditingControl IsNot Nothing AndAlso EditingControl.ContainsFocus
                CancelEdit()
                EndEdit()
                If hadFocus AndAlso Not IsCurrentCellInEditMode Then Focus()
                ' Mono ends such an edit without CellEndEdit: finish it here.
                If _editOpen Then OnCellEndEdit(New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            Finally
                _inError = False
            End Try
        End Sub

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            ' ValidateEdit cancelled (or the text did not fit): the old value goes back.
            If _revert Then
                _revert = False
                Dim row = BoundRow(e.RowIndex)
                Dim name = MyBase.Columns(e.ColumnIndex).DataPropertyName
                If Not Object.Equals(row(name), _oldValue) Then row(name) = _oldValue
            End If
            _editOpen = False
            MyBase.OnCellEndEdit(e)
            RaiseEvent AfterEdit(Me, New RowColEventArgs())
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If Not _hooked.Contains(e.Control) Then
                _hooked.Add(e.Control)
                AddHandler e.Control.KeyDown, AddressOf OnEditorKeyDown
                AddHandler e.Control.KeyPress, AddressOf OnEditorKeyPress
            End If
        End Sub

        Private Sub OnEditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If IsCurrentCellInEditMode Then RaiseEvent KeyDownEdit(Me, New KeyEditEventArgs(e.KeyCode))
        End Sub

        Private Sub OnEditorKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If Not IsCurrentCellInEditMode Then Return
            Dim a As New KeyPressEditEventArgs()
            RaiseEvent KeyPressEdit(Me, a)
            If a.Handled Then e.Handled = True
        End Sub
#End Region

#Region "Look"
        Private Sub ApplyHighLight()
            Dim show = (_highLight = HighLightEnum.Always) OrElse (_highLight = HighLightEnum.WithFocus AndAlso ContainsFocus)
            If show Then
                DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
                DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
            Else
                DefaultCellStyle.SelectionBackColor = DefaultCellStyle.BackColor
                DefaultCellStyle.SelectionForeColor = DefaultCellStyle.ForeColor
            End If
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            ApplyHighLight()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            ApplyHighLight()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            ' Rows as tight as the text, as the small result grids are sized for.
            RowTemplate.Height = Font.Height + 5
            For Each r As DataGridViewRow In MyBase.Rows
                r.Height = RowTemplate.Height
            Next
        End Sub

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            BackgroundColor = BackColor
            DefaultCellStyle.BackColor = BackColor
            ApplyHighLight()
        End Sub
#End Region

    End Class

End Namespace
