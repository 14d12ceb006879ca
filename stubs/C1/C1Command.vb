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
        Friend Sub New(ByVal source As Control)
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
        Friend Sub New(ByVal info As ContextInfo)
            _info = info
        End Sub
        Public ReadOnly Property ContextInfo() As ContextInfo
            Get
                Return _info
            End Get
        End Property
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
    End Class

    Public Class C1Commands
        Inherits Collection(Of C1Command)
        Private ReadOnly _holder As C1CommandHolder
        Friend Sub New(ByVal holder As C1CommandHolder)
            _holder = holder
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As C1Command)
            MyBase.InsertItem(index, item)
            item.Holder = _holder
        End Sub
    End Class

    ''' <summary>One command: shown by links in menus and tool bars; Click runs its handler.</summary>
    Public Class C1Command
        Friend Holder As C1CommandHolder

        Public Event Click(ByVal sender As Object, ByVal e As ClickEventArgs)

        Public Property Name() As String = ""
        Public Property Text() As String = ""
        Public Property ImageIndex() As Integer = -1
        Public Property Checked() As Boolean

        ''' <summary>When True, each click flips Checked before Click is raised.</summary>
        Public Property CheckAutoToggle() As Boolean

        Public Property Shortcut() As Shortcut = Shortcut.None
        Public Property ShortcutText() As String = ""
        Public Property ToolTipText() As String = ""
        Public Property ShowTextAsToolTip() As Boolean = True

        ''' <summary>Runs the command as a menu would: toggles Checked when CheckAutoToggle is set,
        ''' then raises Click with ContextInfo.Source = source (the control a context menu was
        ''' opened on; Nothing for the main menu and the tool bar).</summary>
        Public Sub PerformClick(Optional ByVal source As Control = Nothing)
            If CheckAutoToggle Then Checked = Not Checked
            RaiseEvent Click(Me, New ClickEventArgs(New ContextInfo(source)))
        End Sub

        Friend Function GetImage() As Image
            If ImageIndex < 0 Then Return Nothing
            Return Holder.ImageList.Images(ImageIndex)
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
        Private _text As String = ""

        Public Property Command() As C1Command

        ''' <summary>The link's own text; when empty, the command's text is shown.</summary>
        Public Property Text() As String
            Get
                If _text = "" Then Return Command.Text
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property

        ''' <summary>A separator line is drawn before this link.</summary>
        Public Property Delimiter() As Boolean

        Public Property SortOrder() As Integer
        Public Property ButtonLook() As ButtonLookFlags = ButtonLookFlags.Default
    End Class

    ''' <summary>Builds ToolStrip items from command links.</summary>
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
                If link.Delimiter AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                Dim cmd = link.Command
                Dim mi As New CommandMenuItem()
                mi.Text = link.Text
                mi.Checked = cmd.Checked
                mi.Image = cmd.GetImage()
                Dim sub1 = TryCast(cmd, C1CommandMenu)
                If sub1 IsNot Nothing Then
                    FillMenu(mi.DropDownItems, sub1.CommandLinks, sourceOf)
                Else
                    AddHandler mi.Click, Sub(s, e) cmd.PerformClick(sourceOf())
                    If cmd.Shortcut <> Shortcut.None Then mi.ShortcutKeys = CType(cmd.Shortcut, Keys)
                End If
                items.Add(mi)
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
    ''' controls. The bars that show its commands build their items when its initialization
    ''' ends.</summary>
    Public Class C1CommandHolder
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _commands As C1Commands
        Private ReadOnly _bars As New List(Of ICommandBar)

        Public Sub New()
            _commands = New C1Commands(Me)
        End Sub

        Public ReadOnly Property Commands() As C1Commands
            Get
                Return _commands
            End Get
        End Property

        Public Property ImageList() As ImageList
        Public Property ImageTransparentColor() As Color = Color.Transparent
        Public Property Owner() As Control

        ''' <summary>Attaches a context menu to a control (right click opens it; its commands get the
        ''' control as ContextInfo.Source).</summary>
        Public Sub SetC1ContextMenu(ByVal control As Control, ByVal contextMenu As C1ContextMenu)
            contextMenu.Attach(control)
        End Sub

        Friend Sub Register(ByVal bar As ICommandBar)
            _bars.Add(bar)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each b As ICommandBar In _bars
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
                value.Register(Me)
            End Set
        End Property

        Public Property VisualStyle() As VisualStyle = VisualStyle.Custom

        Private Sub RebuildItems() Implements ICommandBar.RebuildItems
            ItemBuilder.FillMenu(Items, _links, Function() Nothing)
        End Sub
    End Class

    ''' <summary>The form's tool bar, on a ToolStrip: one button per link, showing the command's
    ''' image from the holder's image list (its text when it has no image).</summary>
    Public Class C1ToolBar
        Inherits ToolStrip
        Implements ICommandBar

        Private ReadOnly _links As New C1CommandLinks()
        Private _holder As C1CommandHolder
        Private _movable As Boolean = True

        Public Sub New()
            MyBase.New()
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
                value.Register(Me)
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

        Private Sub RebuildItems() Implements ICommandBar.RebuildItems
            Items.Clear()
            For Each link As C1CommandLink In _links
                If link.Delimiter AndAlso Items.Count > 0 Then Items.Add(New ToolStripSeparator())
                Dim cmd = link.Command
                Dim img = cmd.GetImage()
                Dim b As New ToolStripButton()
                b.ImageScaling = ToolStripItemImageScaling.None
                AddHandler b.Click, Sub(s, e) cmd.PerformClick(Nothing)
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
                Items.Add(b)
            Next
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
            AddHandler strip.Opening, Sub(sender As Object, e As CancelEventArgs)
                                          ItemBuilder.FillMenu(strip.Items, CommandLinks, Function() control)
                                          e.Cancel = (strip.Items.Count = 0)
                                      End Sub
            control.ContextMenuStrip = strip
        End Sub
    End Class

End Namespace
