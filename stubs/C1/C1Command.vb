' A stand-in for the ComponentOne command controls (menus, tool bar, context menus), written
' for this project on Windows Forms' MenuStrip, ToolStrip and ContextMenuStrip. It is not the
' vendor's library: it has only the members that this program's forms use.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1Command

    Public Enum VisualStyle
        Custom
        Classic
        System
    End Enum

    <Flags()> Public Enum ButtonLookFlags
        [Default] = 0
        Text = 1
        Image = 2
    End Enum

    ''' <summary>Where a command was run from: the control a context menu was opened on, or
    ''' Nothing for the main menu and the tool bar.</summary>
    Public Class ContextInfo
        Private ReadOnly _source As Control
        Public Sub New(ByVal source As Control)
            _source = source
        End Sub
        Public ReadOnly Property Source() As Control
            Get
                Return _source
            End Get
        End Property
    End Class

    Public Class ClickEventArgs
        Inherits EventArgs
        Private ReadOnly _info As ContextInfo
        Public Sub New(ByVal info As ContextInfo)
            _info = info
        End Sub
        Public ReadOnly Property ContextInfo() As ContextInfo
            Get
                Return _info
            End Get
        End Property
    End Class

    Public Delegate Sub ClickEventHandler(ByVal sender As Object, ByVal e As ClickEventArgs)

    ''' <summary>Raised (shared) whenever a command, link or link list changes, so that the bars
    ''' showing them can refresh their items.</summary>
    Friend NotInheritable Class CommandChanges
        Private Sub New()
        End Sub
        Public Shared Event Changed(ByVal structural As Boolean)
        Public Shared Sub Raise(ByVal structural As Boolean)
            RaiseEvent Changed(structural)
        End Sub
    End Class

    ''' <summary>A list of command links (of a menu, the main menu, the tool bar or a context
    ''' menu).</summary>
    Public Class C1CommandLinks
        Inherits Collection(Of C1CommandLink)

        Public Sub AddRange(ByVal links As C1CommandLink())
            For Each l As C1CommandLink In links
                Add(l)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As C1CommandLink)
            MyBase.InsertItem(index, item)
            CommandChanges.Raise(True)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            CommandChanges.Raise(True)
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As C1CommandLink)
            MyBase.SetItem(index, item)
            CommandChanges.Raise(True)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            CommandChanges.Raise(True)
        End Sub
    End Class

    Public Class C1Commands
        Inherits Collection(Of C1Command)
        Private ReadOnly _holder As C1CommandHolder
        Friend Sub New(ByVal holder As C1CommandHolder)
            _holder = holder
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As C1Command)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Holder = _holder
            CommandChanges.Raise(True)
        End Sub
    End Class

    ''' <summary>One command: shown by links in menus and tool bars; Click runs its handler.</summary>
    Public Class C1Command
        Private _name As String = ""
        Private _text As String = ""
        Private _imageIndex As Integer = -1
        Private _checked As Boolean
        Private _shortcut As Shortcut = Shortcut.None
        Private _shortcutText As String = ""
        Private _toolTipText As String = ""
        Friend Holder As C1CommandHolder

        Public Event Click As ClickEventHandler

        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property ImageIndex() As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property Checked() As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                _checked = value
                CommandChanges.Raise(False)
            End Set
        End Property

        ''' <summary>When True, each click flips Checked before Click is raised.</summary>
        Public Property CheckAutoToggle() As Boolean

        Public Property Shortcut() As Shortcut
            Get
                Return _shortcut
            End Get
            Set(ByVal value As Shortcut)
                _shortcut = value
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property ShortcutText() As String
            Get
                Return _shortcutText
            End Get
            Set(ByVal value As String)
                _shortcutText = If(value, "")
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property ToolTipText() As String
            Get
                Return _toolTipText
            End Get
            Set(ByVal value As String)
                _toolTipText = If(value, "")
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property ShowTextAsToolTip() As Boolean = True

        ''' <summary>Runs the command as a menu would: toggles Checked when CheckAutoToggle is set,
        ''' then raises Click with ContextInfo.Source = source (the control a context menu was
        ''' opened on; Nothing for the main menu and the tool bar).</summary>
        Public Sub PerformClick(Optional ByVal source As Control = Nothing)
            If CheckAutoToggle Then Checked = Not Checked
            RaiseEvent Click(Me, New ClickEventArgs(New ContextInfo(source)))
        End Sub

        Friend ReadOnly Property HasClickHandler() As Boolean
            Get
                Return ClickEvent IsNot Nothing
            End Get
        End Property

        Friend Function GetImage() As Image
            If Holder Is Nothing OrElse Holder.ImageList Is Nothing Then Return Nothing
            If _imageIndex < 0 OrElse _imageIndex >= Holder.ImageList.Images.Count Then Return Nothing
            Return Holder.ImageList.Images(_imageIndex)
        End Function
    End Class

    ''' <summary>A command that opens a list of links (a drop-down menu).</summary>
    Public Class C1CommandMenu
        Inherits C1Command
        Private ReadOnly _links As New C1CommandLinks()

        Public ReadOnly Property CommandLinks() As C1CommandLinks
            Get
                Return _links
            End Get
        End Property

        Public Property HideNonRecentLinks() As Boolean = True
        Public Property VisualStyle() As VisualStyle = VisualStyle.Custom
    End Class

    ''' <summary>A place of a command in a menu or tool bar.</summary>
    Public Class C1CommandLink
        Private _command As C1Command
        Private _text As String = ""
        Private _delimiter As Boolean

        Public Property Command() As C1Command
            Get
                Return _command
            End Get
            Set(ByVal value As C1Command)
                _command = value
                CommandChanges.Raise(True)
            End Set
        End Property

        ''' <summary>The link's own text; when empty, the command's text is shown.</summary>
        Public Property Text() As String
            Get
                If _text = "" AndAlso _command IsNot Nothing Then Return _command.Text
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                CommandChanges.Raise(False)
            End Set
        End Property

        ''' <summary>A separator line is drawn before this link.</summary>
        Public Property Delimiter() As Boolean
            Get
                Return _delimiter
            End Get
            Set(ByVal value As Boolean)
                _delimiter = value
                CommandChanges.Raise(True)
            End Set
        End Property

        Public Property SortOrder() As Integer
        Public Property ButtonLook() As ButtonLookFlags = ButtonLookFlags.Default
    End Class

    ''' <summary>Builds and refreshes ToolStrip items from command links.</summary>
    Friend NotInheritable Class ItemBuilder
        Private Sub New()
        End Sub

        Public Shared Function Plain(ByVal s As String) As String
            ' Text without the access-key ampersands, for tool tips.
            Return s.Replace("&&", ChrW(1)).Replace("&", "").Replace(ChrW(1), "&")
        End Function

        ''' <summary>Fills items with one menu item per link (and a separator before delimited
        ''' links), recursing into command menus. source is passed to the commands' Click.</summary>
        Public Shared Sub FillMenu(ByVal items As ToolStripItemCollection, ByVal links As C1CommandLinks, ByVal sourceOf As Func(Of Control))
            items.Clear()
            For Each link As C1CommandLink In links
                If link Is Nothing OrElse link.Command Is Nothing Then Continue For
                If link.Delimiter AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                Dim mi As New CommandMenuItem()
                mi.Tag = link
                Dim sub1 = TryCast(link.Command, C1CommandMenu)
                If sub1 IsNot Nothing Then
                    FillMenu(mi.DropDownItems, sub1.CommandLinks, sourceOf)
                Else
                    Dim l As C1CommandLink = link
                    AddHandler mi.Click, Sub(s, e) l.Command.PerformClick(sourceOf())
                End If
                UpdateMenuItem(mi)
                items.Add(mi)
            Next
        End Sub

        Public Shared Sub UpdateMenuItem(ByVal mi As ToolStripMenuItem)
            Dim link = TryCast(mi.Tag, C1CommandLink)
            If link Is Nothing OrElse link.Command Is Nothing Then Return
            Dim cmd = link.Command
            mi.Text = link.Text
            mi.Checked = cmd.Checked
            mi.Image = cmd.GetImage()
            Dim sk As Keys = Keys.None
            ' A shortcut is bound only when the command has a handler, so that keys such as
            ' Ctrl+C or Del keep working in text boxes when no handler would use them.
            If cmd.Shortcut <> Shortcut.None AndAlso cmd.HasClickHandler AndAlso Not TypeOf cmd Is C1CommandMenu Then
                sk = CType(cmd.Shortcut, Keys)
            End If
            Try
                If mi.ShortcutKeys <> sk Then mi.ShortcutKeys = sk
            Catch ex As Exception
                ' not a shortcut a menu item accepts
            End Try
            If cmd.ShortcutText <> "" Then mi.ShortcutKeyDisplayString = cmd.ShortcutText
            For Each child As ToolStripItem In mi.DropDownItems
                If TypeOf child Is ToolStripMenuItem Then UpdateMenuItem(DirectCast(child, ToolStripMenuItem))
            Next
        End Sub
    End Class

    ''' <summary>A menu item whose shortcut leaves the editing keys (Del, Ctrl+C, Ctrl+X,
    ''' Ctrl+V and the like) to a text box or a grid cell being edited when one has the focus.</summary>
    Friend Class CommandMenuItem
        Inherits ToolStripMenuItem

        Private Shared ReadOnly EditKeys As Keys() = {Keys.Delete, Keys.Control Or Keys.C, Keys.Control Or Keys.X, Keys.Control Or Keys.V, Keys.Control Or Keys.Z, Keys.Control Or Keys.A, Keys.Control Or Keys.Insert, Keys.Shift Or Keys.Insert, Keys.Shift Or Keys.Delete}

        Protected Overrides Function ProcessCmdKey(ByRef m As Message, ByVal keyData As Keys) As Boolean
            If Array.IndexOf(EditKeys, keyData) >= 0 AndAlso TextHasFocus() Then Return False
            Return MyBase.ProcessCmdKey(m, keyData)
        End Function

        Private Function TextHasFocus() As Boolean
            Dim top As ToolStrip = Owner
            Dim dd = TryCast(top, ToolStripDropDown)
            While dd IsNot Nothing AndAlso dd.OwnerItem IsNot Nothing AndAlso dd.OwnerItem.Owner IsNot Nothing
                top = dd.OwnerItem.Owner
                dd = TryCast(top, ToolStripDropDown)
            End While
            Dim form As Form = If(top Is Nothing, Nothing, top.FindForm())
            If form Is Nothing Then Return False
            Dim c As Control = form.ActiveControl
            While TypeOf c Is ContainerControl AndAlso DirectCast(c, ContainerControl).ActiveControl IsNot Nothing
                c = DirectCast(c, ContainerControl).ActiveControl
            End While
            If TypeOf c Is TextBoxBase OrElse TypeOf c Is IDataGridViewEditingControl Then Return True
            If TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then Return True
            If TypeOf c Is DataGridView AndAlso DirectCast(c, DataGridView).IsCurrentCellInEditMode Then Return True
            Return False
        End Function
    End Class

    ''' <summary>Holds the commands of a form, their image list, and the context menus of
    ''' controls.</summary>
    Public Class C1CommandHolder
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _commands As C1Commands
        Private _imageList As ImageList
        Private _initializing As Boolean
        Private ReadOnly _bars As New List(Of ICommandBar)

        Public Sub New()
            _commands = New C1Commands(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Commands() As C1Commands
            Get
                Return _commands
            End Get
        End Property

        Public Property ImageList() As ImageList
            Get
                Return _imageList
            End Get
            Set(ByVal value As ImageList)
                _imageList = value
                CommandChanges.Raise(False)
            End Set
        End Property

        Public Property ImageTransparentColor() As Color = Color.Transparent
        Public Property Owner() As Control

        ''' <summary>Attaches a context menu to a control (right click opens it; its commands get the
        ''' control as ContextInfo.Source).</summary>
        Public Sub SetC1ContextMenu(ByVal control As Control, ByVal contextMenu As C1ContextMenu)
            If control Is Nothing Then Return
            If contextMenu Is Nothing Then
                control.ContextMenuStrip = Nothing
                Return
            End If
            If contextMenu.Holder Is Nothing Then contextMenu.Holder = Me
            contextMenu.Attach(control)
        End Sub

        Friend ReadOnly Property Initializing() As Boolean
            Get
                Return _initializing
            End Get
        End Property

        Friend Sub Register(ByVal bar As ICommandBar)
            If Not _bars.Contains(bar) Then _bars.Add(bar)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            For Each b As ICommandBar In _bars.ToArray()
                b.RebuildItems()
            Next
        End Sub
    End Class

    Friend Interface ICommandBar
        Sub RebuildItems()
    End Interface

    ''' <summary>The form's main menu, on a MenuStrip.</summary>
    Public Class C1MainMenu
        Inherits MenuStrip
        Implements ICommandBar

        Private ReadOnly _links As New C1CommandLinks()
        Private _holder As C1CommandHolder
        Private _dirty As Boolean = True

        Public Sub New()
            MyBase.New()
            AddHandler CommandChanges.Changed, AddressOf OnCommandsChanged
        End Sub

        Public ReadOnly Property CommandLinks() As C1CommandLinks
            Get
                Return _links
            End Get
        End Property

        Public Property CommandHolder() As C1CommandHolder
            Get
                Return _holder
            End Get
            Set(ByVal value As C1CommandHolder)
                _holder = value
                If value IsNot Nothing Then value.Register(Me)
                _dirty = True
            End Set
        End Property

        Public Property VisualStyle() As VisualStyle = VisualStyle.Custom

        Private Function Initializing() As Boolean
            Return _holder Is Nothing OrElse _holder.Initializing
        End Function

        Private Sub OnCommandsChanged(ByVal structural As Boolean)
            If structural Then _dirty = True
            If Initializing() Then Return
            If _dirty Then
                RebuildItems()
            Else
                For Each it As ToolStripItem In Items
                    If TypeOf it Is ToolStripMenuItem Then ItemBuilder.UpdateMenuItem(DirectCast(it, ToolStripMenuItem))
                Next
            End If
        End Sub

        Private Sub RebuildItems() Implements ICommandBar.RebuildItems
            _dirty = False
            ItemBuilder.FillMenu(Items, _links, Function() Nothing)
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            If _dirty Then RebuildItems()
            MyBase.OnHandleCreated(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            RemoveHandler CommandChanges.Changed, AddressOf OnCommandsChanged
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The form's tool bar, on a ToolStrip: one button per link, showing the command's
    ''' image from the holder's image list (its text when it has no image).</summary>
    Public Class C1ToolBar
        Inherits ToolStrip
        Implements ICommandBar

        Private ReadOnly _links As New C1CommandLinks()
        Private _holder As C1CommandHolder
        Private _dirty As Boolean = True
        Private _movable As Boolean = True

        Public Sub New()
            MyBase.New()
            AddHandler CommandChanges.Changed, AddressOf OnCommandsChanged
        End Sub

        Public ReadOnly Property CommandLinks() As C1CommandLinks
            Get
                Return _links
            End Get
        End Property

        Public Property CommandHolder() As C1CommandHolder
            Get
                Return _holder
            End Get
            Set(ByVal value As C1CommandHolder)
                _holder = value
                If value IsNot Nothing Then value.Register(Me)
                _dirty = True
            End Set
        End Property

        Public Property VisualStyle() As VisualStyle = VisualStyle.Custom

        Public Property Movable() As Boolean
            Get
                Return _movable
            End Get
            Set(ByVal value As Boolean)
                _movable = value
                GripStyle = If(value, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
            End Set
        End Property

        Private Function Initializing() As Boolean
            Return _holder Is Nothing OrElse _holder.Initializing
        End Function

        Private Sub OnCommandsChanged(ByVal structural As Boolean)
            If structural Then _dirty = True
            If Initializing() Then Return
            If _dirty Then
                RebuildItems()
            Else
                For Each it As ToolStripItem In Items
                    UpdateButton(it)
                Next
            End If
        End Sub

        Private Sub RebuildItems() Implements ICommandBar.RebuildItems
            _dirty = False
            Items.Clear()
            For Each link As C1CommandLink In _links
                If link Is Nothing OrElse link.Command Is Nothing Then Continue For
                If link.Delimiter AndAlso Items.Count > 0 Then Items.Add(New ToolStripSeparator())
                Dim b As New ToolStripButton()
                b.Tag = link
                b.ImageScaling = ToolStripItemImageScaling.None
                Dim l As C1CommandLink = link
                AddHandler b.Click, Sub(s, e) l.Command.PerformClick(Nothing)
                UpdateButton(b)
                Items.Add(b)
            Next
        End Sub

        Private Shared Sub UpdateButton(ByVal it As ToolStripItem)
            Dim b = TryCast(it, ToolStripButton)
            If b Is Nothing Then Return
            Dim link = TryCast(b.Tag, C1CommandLink)
            If link Is Nothing OrElse link.Command Is Nothing Then Return
            Dim cmd = link.Command
            Dim img = cmd.GetImage()
            b.Text = link.Text
            b.Image = img
            b.Checked = cmd.Checked
            If img IsNot Nothing AndAlso (link.ButtonLook And ButtonLookFlags.Text) = 0 Then
                b.DisplayStyle = ToolStripItemDisplayStyle.Image
            ElseIf img IsNot Nothing Then
                b.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Else
                b.DisplayStyle = ToolStripItemDisplayStyle.Text
            End If
            b.AutoToolTip = False
            b.ToolTipText = If(cmd.ToolTipText <> "", cmd.ToolTipText, ItemBuilder.Plain(link.Text))
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            If _dirty Then RebuildItems()
            MyBase.OnHandleCreated(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            RemoveHandler CommandChanges.Changed, AddressOf OnCommandsChanged
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A context menu for controls (see C1CommandHolder.SetC1ContextMenu). Each control
    ''' gets its own ContextMenuStrip, whose items are built each time it opens, so a command
    ''' knows the control it was run for (ContextMenuStrip.SourceControl is not set under
    ''' Mono).</summary>
    Public Class C1ContextMenu
        Inherits C1CommandMenu

        Friend Sub Attach(ByVal control As Control)
            Dim strip As New ContextMenuStrip()
            Dim src As Control = control
            AddHandler strip.Opening, Sub(sender As Object, e As CancelEventArgs)
                                          ItemBuilder.FillMenu(strip.Items, CommandLinks, Function() src)
                                          e.Cancel = (strip.Items.Count = 0)
                                      End Sub
            control.ContextMenuStrip = strip
        End Sub
    End Class

End Namespace
