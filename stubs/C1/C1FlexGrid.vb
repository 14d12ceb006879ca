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

    Public Class RowColEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
        Public ReadOnly Property Row() As Integer
        Public ReadOnly Property Col() As Integer
        Public Property Cancel() As Boolean
    End Class

    Public Class ValidateEditEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
        Public ReadOnly Property Row() As Integer
        Public ReadOnly Property Col() As Integer
        ''' <summary>True keeps the cell's old value.</summary>
        Public Property Cancel() As Boolean
    End Class

    Public Class KeyEditEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal keyCode As Keys)
            Me.Row = row
            Me.Col = col
            Me.KeyCode = keyCode
        End Sub
        Public ReadOnly Property Row() As Integer
        Public ReadOnly Property Col() As Integer
        Public ReadOnly Property KeyCode() As Keys
        Public Property Handled() As Boolean
    End Class

    Public Class KeyPressEditEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal keyChar As Char)
            Me.Row = row
            Me.Col = col
            Me.KeyChar = keyChar
        End Sub
        Public ReadOnly Property Row() As Integer
        Public ReadOnly Property Col() As Integer
        Public Property KeyChar() As Char
        Public Property Handled() As Boolean
    End Class

    Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Delegate Sub ValidateEditEventHandler(ByVal sender As Object, ByVal e As ValidateEditEventArgs)
    Public Delegate Sub KeyEditEventHandler(ByVal sender As Object, ByVal e As KeyEditEventArgs)
    Public Delegate Sub KeyPressEditEventHandler(ByVal sender As Object, ByVal e As KeyPressEditEventArgs)

    ''' <summary>A named cell style. Cells given the style share it, so later changes show in
    ''' them.</summary>
    Public Class CellStyle
        Friend ReadOnly Inner As New DataGridViewCellStyle()
        Private _align As TextAlignEnum = TextAlignEnum.GeneralCenter

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String

        Public Property ForeColor() As Color
            Get
                Return Inner.ForeColor
            End Get
            Set(ByVal value As Color)
                Inner.ForeColor = value
                Inner.SelectionForeColor = value
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Return Inner.BackColor
            End Get
            Set(ByVal value As Color)
                Inner.BackColor = value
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
                Case Else : Return DataGridViewContentAlignment.MiddleLeft
            End Select
        End Function

        Friend Sub CopyFrom(ByVal other As CellStyle)
            If other Is Nothing Then Return
            If Not other.Inner.ForeColor.IsEmpty Then ForeColor = other.ForeColor
            If Not other.Inner.BackColor.IsEmpty Then BackColor = other.BackColor
            TextAlign = other.TextAlign
        End Sub
    End Class

    Public Class CellStyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Adds a style (or returns the one of that name).</summary>
        Public Function Add(ByVal name As String) As CellStyle
            Dim s As CellStyle = Nothing
            If Not _styles.TryGetValue(name, s) Then
                s = New CellStyle(name)
                _styles(name) = s
            End If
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
                Dim s As CellStyle = Nothing
                _styles.TryGetValue(name, s)
                Return s
            End Get
        End Property

        Friend Function Find(ByVal inner As DataGridViewCellStyle) As CellStyle
            For Each s As CellStyle In _styles.Values
                If s.Inner Is inner Then Return s
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>A block of cells, rows r1..r2 and columns c1..c2 (grid addressing).</summary>
    Public Class CellRange
        Public r1 As Integer
        Public c1 As Integer
        Public r2 As Integer
        Public c2 As Integer
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            _grid = grid
            Me.r1 = r1 : Me.c1 = c1 : Me.r2 = r2 : Me.c2 = c2
        End Sub

        ''' <summary>The style of the first cell; setting it styles every cell of the range.</summary>
        Public Property Style() As CellStyle
            Get
                Return _grid.GetCellStyle(r1, c1)
            End Get
            Set(ByVal value As CellStyle)
                For r = Math.Min(r1, r2) To Math.Max(r1, r2)
                    For c = Math.Min(c1, c2) To Math.Max(c1, c2)
                        _grid.SetCellStyle(r, c, value)
                    Next
                Next
            End Set
        End Property

        ''' <summary>The value of the first cell; setting it sets every cell of the range.</summary>
        Public Property Data() As Object
            Get
                Return _grid.GetData(r1, c1)
            End Get
            Set(ByVal value As Object)
                For r = Math.Min(r1, r2) To Math.Max(r1, r2)
                    For c = Math.Min(c1, c2) To Math.Max(c1, c2)
                        _grid.SetData(r, c, value)
                    Next
                Next
            End Set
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
        Public Property Caption() As String
            Get
                Return CStr(_grid.GetData(0, _index))
            End Get
            Set(ByVal value As String)
                _grid.SetData(0, _index, value)
            End Set
        End Property

        ''' <summary>"A|B|C" gives the column a drop-down list; Nothing or "" removes it.</summary>
        Public Property ComboList() As String
            Get
                Return _grid.GetComboList(_index)
            End Get
            Set(ByVal value As String)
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

        ''' <summary>Number of columns (fixed ones included).</summary>
        Public Property Count() As Integer
            Get
                Return _grid.ColumnTotal
            End Get
            Set(ByVal value As Integer)
                _grid.ColumnTotal = value
            End Set
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Number of rows including the header row 0. Setting it has no effect on a
        ''' bound grid.</summary>
        Public Property Count() As Integer
            Get
                Return _grid.RowTotal
            End Get
            Set(ByVal value As Integer)
                _grid.RowTotal = value
            End Set
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits DataGridView

        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _styles As New CellStyleCollection()
        Private _columnInfo As String = ""
        Private _fixed As Integer
        Private _captions As New Dictionary(Of Integer, String)
        Private _widths As New Dictionary(Of Integer, String)
        Private _readOnlyCols As New List(Of Integer)
        Private ReadOnly _comboLists As New Dictionary(Of Integer, String)
        Private _pendingRows As Integer = -1
        Private _highLight As HighLightEnum = HighLightEnum.WithFocus
        Private _extendLastCol As Boolean
        Private _revert As Boolean
        Private _validated As Boolean
        Private _inError As Boolean
        Private _editOpen As Boolean
        Private _oldValue As Object
        Private _replacing As Boolean
        Private ReadOnly _hooked As New List(Of Control)

        Public Event StartEdit As RowColEventHandler
        Public Event AfterEdit As RowColEventHandler
        Public Event ValidateEdit As ValidateEditEventHandler
        Public Event KeyDownEdit As KeyEditEventHandler
        Public Event KeyPressEdit As KeyPressEditEventHandler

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
                _columnInfo = If(value, "")
                ParseColumnInfo(_columnInfo)
            End Set
        End Property

        Public Property StyleInfo() As String = ""
        Public Property ShowErrors() As Boolean
        Public Property UseCompatibleTextRendering() As Boolean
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
                If value Then ApplyColumnSettings()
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
        Private Sub ParseColumnInfo(ByVal info As String)
            Dim count As Integer = -1
            _fixed = 0
            _captions = New Dictionary(Of Integer, String)
            _widths = New Dictionary(Of Integer, String)
            _readOnlyCols = New List(Of Integer)
            For Each part As String In info.Split(";"c)
                Dim eq = part.IndexOf("="c)
                If eq < 0 Then Continue For
                Dim key = part.Substring(0, eq).Trim().ToLowerInvariant()
                Dim val = part.Substring(eq + 1)
                Select Case key
                    Case "cols" : Integer.TryParse(val.Trim(), count)
                    Case "fixed" : Integer.TryParse(val.Trim(), _fixed)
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
                        For Each s As String In val.Split("|"c, ","c)
                            Dim n As Integer
                            If Integer.TryParse(s.Trim(), n) Then _readOnlyCols.Add(n)
                        Next
                End Select
            Next
            If count >= 0 AndAlso DataSource Is Nothing Then
                ColumnTotal = count
            Else
                ApplyColumnSettings()
            End If
        End Sub

        Friend Property ColumnTotal() As Integer
            Get
                EnsureBound()
                Return MyBase.Columns.Count
            End Get
            Set(ByVal value As Integer)
                If DataSource IsNot Nothing Then Return
                While MyBase.Columns.Count > value
                    MyBase.Columns.RemoveAt(MyBase.Columns.Count - 1)
                End While
                While MyBase.Columns.Count < value
                    Dim c As New DataGridViewTextBoxColumn()
                    c.Name = "Col" & MyBase.Columns.Count
                    c.HeaderText = ""
                    MyBase.Columns.Add(c)
                End While
                If _pendingRows >= 0 AndAlso value > 0 Then
                    Dim n = _pendingRows
                    _pendingRows = -1
                    RowTotal = n
                End If
                ApplyColumnSettings()
            End Set
        End Property

        Friend Property RowTotal() As Integer
            Get
                EnsureBound()
                Return MyBase.Rows.Count + 1
            End Get
            Set(ByVal value As Integer)
                If DataSource IsNot Nothing Then Return
                If MyBase.Columns.Count = 0 Then
                    _pendingRows = value
                    Return
                End If
                Dim n = Math.Max(0, value - 1)
                While MyBase.Rows.Count > n
                    MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
                End While
                If MyBase.Rows.Count < n Then MyBase.Rows.Add(n - MyBase.Rows.Count)
            End Set
        End Property

        ''' <summary>Applies captions, widths, fixed and read-only columns to the columns that
        ''' exist.</summary>
        Private Sub ApplyColumnSettings()
            Dim n = MyBase.Columns.Count
            Dim table = BoundTable()
            For i = 0 To n - 1
                Dim c = MyBase.Columns(i)
                c.SortMode = DataGridViewColumnSortMode.NotSortable
                Dim cap As String = Nothing
                If _captions.TryGetValue(i, cap) Then c.HeaderText = cap
                Dim w As String = Nothing
                Dim fill = (_extendLastCol AndAlso i = n - 1)
                If _widths.TryGetValue(i, w) Then
                    Dim px As Integer
                    If w = "*" Then
                        fill = True
                    ElseIf Integer.TryParse(w, px) AndAlso px > 0 Then
                        c.Width = px
                    End If
                End If
                c.AutoSizeMode = If(fill, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
                Dim ro = (i < _fixed) OrElse _readOnlyCols.Contains(i)
                If Not ro AndAlso table IsNot Nothing AndAlso table.Columns.Contains(c.DataPropertyName) Then
                    ro = table.Columns(c.DataPropertyName).ReadOnly
                End If
                c.ReadOnly = ro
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

        ''' <summary>The bound DataTable (DataSource a DataSet with DataMember, or a table).</summary>
        Private Function BoundTable() As DataTable
            Dim ds = TryCast(DataSource, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Contains(DataMember) Then Return ds.Tables(DataMember)
            Dim dt = TryCast(DataSource, DataTable)
            If dt IsNot Nothing Then Return dt
            Dim dv = TryCast(DataSource, DataView)
            If dv IsNot Nothing Then Return dv.Table
            Return Nothing
        End Function

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If _replacing Then Return
            ' A new binding may put columns made by this grid (drop-down lists) first: grid column
            ' c must be table column c, so the columns are put back in the table's order.
            Dim table = BoundTable()
            If table IsNot Nothing Then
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
            End If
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
            If col < 0 OrElse col >= MyBase.Columns.Count Then Return
            Dim list As String = Nothing
            _comboLists.TryGetValue(col, list)
            Dim old = MyBase.Columns(col)
            Dim isCombo = TypeOf old Is DataGridViewComboBoxColumn
            If list Is Nothing AndAlso Not isCombo Then Return
            Dim nc As DataGridViewColumn
            If list IsNot Nothing Then
                Dim cc As New DataGridViewComboBoxColumn()
                For Each s As String In list.Split("|"c)
                    If s <> "" AndAlso Not cc.Items.Contains(s) Then cc.Items.Add(s)
                Next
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
            ' Unbound cells lose their values with their column: keep them.
            Dim keep As New List(Of Object)
            If old.DataPropertyName = "" Then
                For r = 0 To MyBase.Rows.Count - 1
                    keep.Add(MyBase.Rows(r).Cells(col).Value)
                Next
            End If
            _replacing = True
            Try
                MyBase.Columns.RemoveAt(col)
                MyBase.Columns.Insert(col, nc)
            Finally
                _replacing = False
            End Try
            For r = 0 To keep.Count - 1
                MyBase.Rows(r).Cells(col).Value = keep(r)
            Next
        End Sub

#End Region

#Region "Data"
        Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return GetData(row, col)
            End Get
            Set(ByVal value As Object)
                SetData(row, col, value)
            End Set
        End Property

        ''' <summary>The value at (row, col); row 0 gives the caption. Empty bound cells give
        ''' Nothing.</summary>
        Public Function GetData(ByVal row As Integer, ByVal col As Integer) As Object
            EnsureBound()
            If row = 0 Then Return MyBase.Columns(col).HeaderText
            Dim drow = MyBase.Rows(row - 1)
            Dim column = MyBase.Columns(col)
            Dim drv = TryCast(drow.DataBoundItem, DataRowView)
            Dim v As Object
            If drv IsNot Nothing AndAlso column.DataPropertyName <> "" Then
                v = drv(column.DataPropertyName)
            Else
                v = drow.Cells(col).Value
            End If
            If TypeOf v Is DBNull Then Return Nothing
            Return v
        End Function

        Public Sub SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            EnsureBound()
            If row = 0 Then
                Dim cap = If(value Is Nothing, "", value.ToString())
                _captions(col) = cap
                MyBase.Columns(col).HeaderText = cap
                Return
            End If
            Dim drow = MyBase.Rows(row - 1)
            Dim column = MyBase.Columns(col)
            Dim drv = TryCast(drow.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso column.DataPropertyName <> "" Then
                drv.Row(column.DataPropertyName) = If(value Is Nothing, DBNull.Value, value)
            Else
                drow.Cells(col).Value = value
            End If
        End Sub

        Public Function GetCellRange(ByVal row As Integer, ByVal col As Integer) As CellRange
            Return New CellRange(Me, row, col, row, col)
        End Function

        Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ''' <summary>Gives one cell a style (Nothing removes it); row 0 styles the caption.</summary>
        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
            EnsureBound()
            Dim inner = If(style Is Nothing, Nothing, style.Inner)
            If row = 0 Then
                MyBase.Columns(col).HeaderCell.Style = inner
            Else
                MyBase.Rows(row - 1).Cells(col).Style = inner
            End If
        End Sub

        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal styleName As String)
            SetCellStyle(row, col, _styles(styleName))
        End Sub

        Friend Function GetCellStyle(ByVal row As Integer, ByVal col As Integer) As CellStyle
            EnsureBound()
            Dim inner As DataGridViewCellStyle
            If row = 0 Then
                inner = MyBase.Columns(col).HeaderCell.Style
            Else
                inner = MyBase.Rows(row - 1).Cells(col).Style
            End If
            Return _styles.Find(inner)
        End Function
#End Region

#Region "Cursor, selection and editing"
        ''' <summary>The current row (grid addressing), -1 when there is none.</summary>
        Public Property Row() As Integer
            Get
                EnsureBound()
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex + 1
            End Get
            Set(ByVal value As Integer)
                [Select](value, Math.Max(0, Col))
            End Set
        End Property

        ''' <summary>The current column, -1 when there is none.</summary>
        Public Property Col() As Integer
            Get
                EnsureBound()
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.ColumnIndex
            End Get
            Set(ByVal value As Integer)
                [Select](Math.Max(1, Row), value)
            End Set
        End Property

        ''' <summary>The row of the selection's corner opposite the current cell.</summary>
        Public Property RowSel() As Integer
            Get
                Dim s = Selection
                Return If(Row = s.r1, s.r2, s.r1)
            End Get
            Set(ByVal value As Integer)
                [Select](Row, Col, value, ColSel)
            End Set
        End Property

        ''' <summary>The column of the selection's corner opposite the current cell.</summary>
        Public Property ColSel() As Integer
            Get
                Dim s = Selection
                Return If(Col = s.c1, s.c2, s.c1)
            End Get
            Set(ByVal value As Integer)
                [Select](Row, Col, RowSel, value)
            End Set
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
                If r2 < 0 Then
                    Dim r = Row, c = Col
                    Return New CellRange(Me, r, c, r, c)
                End If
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
            If row < 1 OrElse col < 0 OrElse row > MyBase.Rows.Count OrElse col >= MyBase.Columns.Count Then
                CurrentCell = Nothing
                Return
            End If
            CurrentCell = MyBase.Rows(row - 1).Cells(col)
            ClearSelection()
            rowSel = Math.Max(1, Math.Min(rowSel, MyBase.Rows.Count))
            colSel = Math.Max(0, Math.Min(colSel, MyBase.Columns.Count - 1))
            For r = Math.Min(row, rowSel) To Math.Max(row, rowSel)
                For c = Math.Min(col, colSel) To Math.Max(col, colSel)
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
            EnsureBound()
            If CurrentCell Is Nothing AndAlso MyBase.Rows.Count > 0 AndAlso MyBase.Columns.Count > 0 Then
                CurrentCell = MyBase.Rows(0).Cells(0)
            End If
            If CurrentCell IsNot Nothing Then BeginEdit(True)
        End Sub

        ''' <summary>Ends editing, committing the editor's value (ValidateEdit may keep the old
        ''' one).</summary>
        Public Sub FinishEditing()
            If Not IsCurrentCellInEditMode Then Return
            Dim hadFocus = EditingControl IsNot Nothing AndAlso EditingControl.ContainsFocus
            EndEdit()
            If hadFocus AndAlso Not IsCurrentCellInEditMode Then Focus()
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            Dim a As New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex)
            RaiseEvent StartEdit(Me, a)
            If a.Cancel Then e.Cancel = True
            _editOpen = Not e.Cancel
            _validated = False
            _revert = False
            _oldValue = RawValue(e.RowIndex, e.ColumnIndex)
            MyBase.OnCellBeginEdit(e)
        End Sub

        Private Function RawValue(ByVal index As Integer, ByVal col As Integer) As Object
            Dim drv = TryCast(MyBase.Rows(index).DataBoundItem, DataRowView)
            Dim name = MyBase.Columns(col).DataPropertyName
            If drv IsNot Nothing AndAlso name <> "" Then Return drv.Row(name)
            Return MyBase.Rows(index).Cells(col).Value
        End Function

        Private Sub RaiseValidateEdit(ByVal index As Integer, ByVal col As Integer)
            If _validated Then Return
            _validated = True
            Dim a As New ValidateEditEventArgs(index + 1, col)
            RaiseEvent ValidateEdit(Me, a)
            If a.Cancel Then _revert = True
        End Sub

        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            If IsCurrentCellInEditMode AndAlso e.RowIndex >= 0 Then RaiseValidateEdit(e.RowIndex, e.ColumnIndex)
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
                RaiseValidateEdit(e.RowIndex, e.ColumnIndex)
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
                Dim drv = TryCast(MyBase.Rows(e.RowIndex).DataBoundItem, DataRowView)
                Dim name = MyBase.Columns(e.ColumnIndex).DataPropertyName
                If drv IsNot Nothing AndAlso name <> "" Then
                    If Not Object.Equals(drv.Row(name), _oldValue) Then drv.Row(name) = _oldValue
                Else
                    MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = _oldValue
                End If
            End If
            _editOpen = False
            MyBase.OnCellEndEdit(e)
            RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            If e.Control IsNot Nothing AndAlso Not _hooked.Contains(e.Control) Then
                _hooked.Add(e.Control)
                AddHandler e.Control.KeyDown, AddressOf OnEditorKeyDown
                AddHandler e.Control.KeyPress, AddressOf OnEditorKeyPress
            End If
        End Sub

        Private Sub OnEditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If Not IsCurrentCellInEditMode Then Return
            Dim a As New KeyEditEventArgs(Row, Col, e.KeyCode)
            RaiseEvent KeyDownEdit(Me, a)
            If a.Handled Then e.Handled = True
        End Sub

        Private Sub OnEditorKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If Not IsCurrentCellInEditMode Then Return
            Dim a As New KeyPressEditEventArgs(Row, Col, e.KeyChar)
            RaiseEvent KeyPressEdit(Me, a)
            If a.Handled Then
                e.Handled = True
            ElseIf a.KeyChar <> e.KeyChar Then
                e.KeyChar = a.KeyChar
            End If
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
