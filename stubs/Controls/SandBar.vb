' Stand-in for the TD.SandBar control library (menus and toolbars), which no package registry serves.
' A small replacement built on Windows Forms' ToolStrip, written from DartPro's callers: only the types
' and members the program uses. Each item keeps the ToolStripItem(s) that its bar shows.

Namespace TD.SandBar

    Public Enum ToolBarOverflow
        None
        Allow
        AllowHide
    End Enum

    Public Enum ItemMergeAction
        MergeItems
    End Enum

    ''' <summary>Base of every toolbar and menu item; not a control itself.</summary>
    Public MustInherit Class ToolbarItemBase

        Public Enum ToolBarItemImportance
            Undefined
            Low
            High
        End Enum

        Friend ReadOnly Separator As New ToolStripSeparator()
        Friend ReadOnly StripItem As ToolStripItem
        Friend SubItems As ItemCollection
        Friend ParentItem As ToolbarItemBase
        Friend Bar As ToolStrip
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _beginGroup As Boolean
        Private _image As Image
        Private _imageIndex As Integer = -1
        Private _importance As ToolBarItemImportance

        Protected Sub New(ByVal item As ToolStripItem)
            StripItem = item
            Separator.Available = False
        End Sub

        ''' <summary>A High item stays on the bar and never goes to the overflow list.</summary>
        Public Property Importance As ToolBarItemImportance
            Get
                Return _importance
            End Get
            Set(ByVal value As ToolBarItemImportance)
                _importance = value
                StripItem.Overflow = If(value = ToolBarItemImportance.High, ToolStripItemOverflow.Never, ToolStripItemOverflow.AsNeeded)
            End Set
        End Property

        Public Overridable Property Text As String
            Get
                Return StripItem.Text
            End Get
            Set(ByVal value As String)
                StripItem.Text = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                For Each si As ToolStripItem In StripItems()
                    If si IsNot Separator Then si.Enabled = value
                Next
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                ShowItems()
            End Set
        End Property

        ''' <summary>Draws a separator before the item.</summary>
        Public Property BeginGroup As Boolean
            Get
                Return _beginGroup
            End Get
            Set(ByVal value As Boolean)
                _beginGroup = value
                ShowItems()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                RefreshImages()
            End Set
        End Property

        ''' <summary>Index into the ImageList of the bar that holds the item.</summary>
        Public Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value
                RefreshImages()
            End Set
        End Property

        ''' <summary>The strip items that show this item, in order.</summary>
        Friend Overridable Function StripItems() As ToolStripItem()
            Return New ToolStripItem() {Separator, StripItem}
        End Function

        Private Sub ShowItems()
            For Each si As ToolStripItem In StripItems()
                si.Available = _visible AndAlso (si IsNot Separator OrElse _beginGroup)
            Next
        End Sub

        Private Function FindImageList() As ImageList
            If ParentItem IsNot Nothing Then Return ParentItem.FindImageList()
            If Bar IsNot Nothing Then Return Bar.ImageList
            Return Nothing
        End Function

        ''' <summary>Shows Image, or else the ImageIndex'th image of the bar, here and in the submenu.</summary>
        Friend Sub RefreshImages()
            Dim img As Image = _image
            If img Is Nothing AndAlso _imageIndex >= 0 Then
                Dim list As ImageList = FindImageList()
                If list IsNot Nothing AndAlso _imageIndex < list.Images.Count Then img = list.Images(_imageIndex)
            End If
            If img IsNot Nothing OrElse StripItem.Image IsNot Nothing Then StripItem.Image = img
            If SubItems IsNot Nothing Then
                For Each child As ToolbarItemBase In SubItems
                    child.RefreshImages()
                Next
            End If
        End Sub

        ''' <summary>The items of a bar or of a menu; adding one puts its strip items on the target.</summary>
        Public Class ItemCollection
            Inherits System.Collections.ObjectModel.Collection(Of ToolbarItemBase)

            Private ReadOnly _target As ToolStripItemCollection
            Private ReadOnly _parentItem As ToolbarItemBase
            Private ReadOnly _bar As ToolStrip

            Friend Sub New(ByVal target As ToolStripItemCollection, ByVal parentItem As ToolbarItemBase, ByVal bar As ToolStrip)
                _target = target
                _parentItem = parentItem
                _bar = bar
            End Sub

            Public Sub AddRange(ByVal items As ToolbarItemBase())
                For Each item As ToolbarItemBase In items
                    Add(item)
                Next
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ToolbarItemBase)
                Dim at As Integer = 0
                For i As Integer = 0 To index - 1
                    at += Me(i).StripItems().Length
                Next
                MyBase.InsertItem(index, item)
                item.ParentItem = _parentItem
                item.Bar = _bar
                For Each si As ToolStripItem In item.StripItems()
                    _target.Insert(at, si)
                    at += 1
                Next
                item.RefreshImages()
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                Dim item As ToolbarItemBase = Me(index)
                For Each si As ToolStripItem In item.StripItems()
                    _target.Remove(si)
                Next
                item.ParentItem = Nothing
                item.Bar = Nothing
                MyBase.RemoveItem(index)
            End Sub

            Protected Overrides Sub ClearItems()
                Do While Count > 0
                    RemoveItem(Count - 1)
                Loop
            End Sub

            Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As ToolbarItemBase)
                RemoveItem(index)
                InsertItem(index, item)
            End Sub
        End Class
    End Class

    ''' <summary>A toolbar button. A click raises Activate, then the BuddyMenu's Activate.</summary>
    Public Class ButtonItem
        Inherits ToolbarItemBase

        Public Event Activate As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripButton())
            AddHandler StripItem.Click, AddressOf OnItemClick
        End Sub

        Public Property BuddyMenu As MenuButtonItem

        Public Property ToolTipText As String
            Get
                Return StripItem.ToolTipText
            End Get
            Set(ByVal value As String)
                StripItem.ToolTipText = value
            End Set
        End Property

        Private Sub OnItemClick(ByVal sender As Object, ByVal e As EventArgs)
            ' Mono leaves the overflow list open when the click disables its entry.
            If StripItem.IsOnOverflow Then Bar.OverflowButton.HideDropDown()
            RaiseEvent Activate(Me, EventArgs.Empty)
            If BuddyMenu IsNot Nothing Then BuddyMenu.PerformActivate()
        End Sub
    End Class

    ''' <summary>A menu command, or a submenu when it has Items.</summary>
    Public Class MenuButtonItem
        Inherits ToolbarItemBase

        Public Event Activate As EventHandler
        Private _shortcut As Shortcut = Shortcut.None

        Public Sub New()
            MyBase.New(New ToolStripMenuItem())
            SubItems = New ItemCollection(Menu.DropDownItems, Me, Nothing)
            AddHandler StripItem.Click, AddressOf OnItemClick
        End Sub

        Private ReadOnly Property Menu As ToolStripMenuItem
            Get
                Return DirectCast(StripItem, ToolStripMenuItem)
            End Get
        End Property

        Public ReadOnly Property Items As ItemCollection
            Get
                Return SubItems
            End Get
        End Property

        ''' <summary>Shows a check mark; clicking does not change it.</summary>
        Public Property Checked As Boolean
            Get
                Return Menu.Checked
            End Get
            Set(ByVal value As Boolean)
                Menu.Checked = value
            End Set
        End Property

        ''' <summary>The key that raises Activate while the owner form of the MenuBar has the focus.</summary>
        Public Property Shortcut As Shortcut
            Get
                Return _shortcut
            End Get
            Set(ByVal value As Shortcut)
                _shortcut = value
                If value = Shortcut.None Then
                    Menu.ShortcutKeyDisplayString = Nothing
                Else
                    Menu.ShortcutKeyDisplayString = New KeysConverter().ConvertToString(CType(value, Keys))
                End If
            End Set
        End Property

        ''' <summary>
        ''' MergeAction and MergeIndex are only stored here and no menu merging takes place, unlike
        ''' SandBar, which uses them to merge an MDI child's menu items into the parent form's menu.
        ''' </summary>
        Public Property MergeAction As ItemMergeAction
        Public Property MergeIndex As Integer

        Friend Sub PerformActivate()
            RaiseEvent Activate(Me, EventArgs.Empty)
        End Sub

        Private Sub OnItemClick(ByVal sender As Object, ByVal e As EventArgs)
            If SubItems.Count = 0 Then PerformActivate()
        End Sub
    End Class

    ''' <summary>A top-level menu of a MenuBar. With MdiWindowList it also lists the owner form's MDI children.</summary>
    Public Class MenuBarItem
        Inherits ToolbarItemBase

        Private ReadOnly _windowItems As New List(Of ToolStripItem)

        Public Sub New()
            MyBase.New(New ToolStripMenuItem())
            Dim menu As ToolStripMenuItem = DirectCast(StripItem, ToolStripMenuItem)
            SubItems = New ItemCollection(menu.DropDownItems, Me, Nothing)
            AddHandler menu.DropDownOpening, AddressOf OnDropDownOpening
        End Sub

        Public ReadOnly Property Items As ItemCollection
            Get
                Return SubItems
            End Get
        End Property

        Public Property MdiWindowList As Boolean

        Private Sub OnDropDownOpening(ByVal sender As Object, ByVal e As EventArgs)
            Dim menu As ToolStripMenuItem = DirectCast(StripItem, ToolStripMenuItem)
            For Each old As ToolStripItem In _windowItems
                menu.DropDownItems.Remove(old)
                old.Dispose()
            Next
            _windowItems.Clear()
            Dim form As Form = Nothing
            Dim bar As MenuBar = TryCast(Me.Bar, MenuBar)
            If bar IsNot Nothing Then form = If(bar.OwnerForm, bar.FindForm())
            If Not MdiWindowList OrElse form Is Nothing OrElse form.MdiChildren.Length = 0 Then Return
            _windowItems.Add(New ToolStripSeparator())
            For Each child As Form In form.MdiChildren
                Dim target As Form = child
                Dim item As New ToolStripMenuItem(child.Text, Nothing, Sub(s, a) target.Activate())
                item.Checked = child Is form.ActiveMdiChild
                _windowItems.Add(item)
            Next
            menu.DropDownItems.AddRange(_windowItems.ToArray())
        End Sub
    End Class

    ''' <summary>A popup menu kept on a MenuBar; Show pops its items up at a point of a control.</summary>
    Public Class ContextMenuBarItem
        Inherits ToolbarItemBase

        Private ReadOnly _popup As New ContextMenuStrip()

        Public Sub New()
            MyBase.New(New ToolStripMenuItem())
            SubItems = New ItemCollection(_popup.Items, Me, Nothing)
        End Sub

        Public ReadOnly Property Items As ItemCollection
            Get
                Return SubItems
            End Get
        End Property

        Public Sub Show(ByVal control As Control, ByVal position As Point)
            _popup.Show(control, position)
        End Sub
    End Class

    ''' <summary>Space kept around a hosted control.</summary>
    Public Class ItemPadding
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    ''' <summary>A labelled ComboBox on a toolbar. Text is the label; ControlText is the combo's text.</summary>
    Public Class ComboBoxItem
        Inherits ToolbarItemBase

        Private ReadOnly _label As New ToolStripLabel()
        Private ReadOnly _padding As New ItemPadding()
        Private _minimumControlWidth As Integer

        Public Sub New()
            MyBase.New(New ToolStripComboBox())
        End Sub

        Friend Overrides Function StripItems() As ToolStripItem()
            Return New ToolStripItem() {Separator, _label, StripItem}
        End Function

        Public Overrides Property Text As String
            Get
                Return _label.Text
            End Get
            Set(ByVal value As String)
                _label.Text = value
            End Set
        End Property

        Public ReadOnly Property ComboBox As ComboBox
            Get
                Return DirectCast(StripItem, ToolStripComboBox).ComboBox
            End Get
        End Property

        Public ReadOnly Property ContainedControl As Control
            Get
                Return ComboBox
            End Get
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return ComboBox.Items
            End Get
        End Property

        ''' <summary>Selects the item with this text, or shows the text when no item has it.</summary>
        Public Property ControlText As String
            Get
                Return ComboBox.Text
            End Get
            Set(ByVal value As String)
                Dim index As Integer = ComboBox.FindStringExact(value)
                If index >= 0 Then
                    ComboBox.SelectedIndex = index
                Else
                    ComboBox.Text = value
                End If
            End Set
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return ComboBox.DropDownStyle
            End Get
            Set(ByVal value As ComboBoxStyle)
                ComboBox.DropDownStyle = value
            End Set
        End Property

        Public Property MinimumControlWidth As Integer
            Get
                Return _minimumControlWidth
            End Get
            Set(ByVal value As Integer)
                _minimumControlWidth = value
                If StripItem.Width < value Then StripItem.Width = value
            End Set
        End Property

        ''' <summary>
        ''' The padding is kept but never applied to the hosted combo box in this stub, unlike
        ''' SandBar, which spaces the control by it.
        ''' </summary>
        Public ReadOnly Property Padding As ItemPadding
            Get
                Return _padding
            End Get
        End Property
    End Class

    ''' <summary>A toolbar. Outside a ToolBarContainer it docks at the top of its parent.</summary>
    Public Class ToolBar
        Inherits ToolStrip

        Private ReadOnly _items As ToolbarItemBase.ItemCollection
        Private _dockLine As Integer
        Private _overflow As ToolBarOverflow = ToolBarOverflow.Allow
        Friend Shown As Boolean = True

        Public Sub New()
            MyBase.New()
            _items = New ToolbarItemBase.ItemCollection(MyBase.Items, Nothing, Me)
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public Shadows ReadOnly Property Items As ToolbarItemBase.ItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Shadows Property ImageList As ImageList
            Get
                Return MyBase.ImageList
            End Get
            Set(ByVal value As ImageList)
                MyBase.ImageList = value
                For Each item As ToolbarItemBase In _items
                    item.RefreshImages()
                Next
            End Set
        End Property

        ''' <summary>Row of the bar inside its ToolBarContainer, 1 nearest the edge.</summary>
        Public Property DockLine As Integer
            Get
                Return _dockLine
            End Get
            Set(ByVal value As Integer)
                _dockLine = value
                Dim container As ToolBarContainer = TryCast(Parent, ToolBarContainer)
                If container IsNot Nothing Then container.Arrange()
            End Set
        End Property

        Public Property Overflow As ToolBarOverflow
            Get
                Return _overflow
            End Get
            Set(ByVal value As ToolBarOverflow)
                _overflow = value
                CanOverflow = value <> ToolBarOverflow.None
            End Set
        End Property

        ''' <summary>
        ''' These properties are only stored in this stub and nothing reads them, so the user cannot
        ''' move, close, tear off or resize the bar, which the SandBar toolbar allows.
        ''' </summary>
        Public Property Guid As Guid
        Public Property AddRemoveButtonsVisible As Boolean
        Public Property Closable As Boolean
        Public Property DrawActionsButton As Boolean
        Public Property FlipLastItem As Boolean
        Public Property Movable As Boolean
        Public Property Resizable As Boolean
        Public Property Tearable As Boolean

        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            Shown = value
            MyBase.SetVisibleCore(value)
            If Parent IsNot Nothing Then Parent.PerformLayout()
        End Sub
    End Class

    ''' <summary>A menu bar. Shortcuts of its items work while its OwnerForm (or one of its MDI children) has the focus, even when the bar is hidden.</summary>
    Public Class MenuBar
        Inherits MenuStrip
        Implements IMessageFilter

        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_SYSKEYDOWN As Integer = &H104
        Private ReadOnly _items As ToolbarItemBase.ItemCollection
        Private _ownerForm As Form
        Friend Shown As Boolean = True

        Public Sub New()
            _items = New ToolbarItemBase.ItemCollection(MyBase.Items, Nothing, Me)
        End Sub

        Public Shadows ReadOnly Property Items As ToolbarItemBase.ItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Shadows Property ImageList As ImageList
            Get
                Return MyBase.ImageList
            End Get
            Set(ByVal value As ImageList)
                MyBase.ImageList = value
                For Each item As ToolbarItemBase In _items
                    item.RefreshImages()
                Next
            End Set
        End Property

        Public Property Guid As Guid

        Public Property OwnerForm As Form
            Get
                Return _ownerForm
            End Get
            Set(ByVal value As Form)
                If _ownerForm Is Nothing AndAlso value IsNot Nothing Then Application.AddMessageFilter(Me)
                If value Is Nothing Then Application.RemoveMessageFilter(Me)
                _ownerForm = value
            End Set
        End Property

        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            Shown = value
            MyBase.SetVisibleCore(value)
            If Parent IsNot Nothing Then Parent.PerformLayout()
        End Sub

        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
            If _ownerForm Is Nothing OrElse IsDisposed Then Return False
            Dim target As Control = Control.FromChildHandle(m.HWnd)
            If target Is Nothing Then Return False
            Dim form As Form = target.FindForm()
            Do While form IsNot Nothing AndAlso form IsNot _ownerForm
                form = form.MdiParent
            Loop
            If form Is Nothing Then Return False
            Dim keys As Keys = (CType(CInt(m.WParam.ToInt64() And &HFFFF), Keys) And Keys.KeyCode) Or Control.ModifierKeys
            Dim item As MenuButtonItem = FindShortcut(_items, keys)
            If item Is Nothing Then Return False
            item.PerformActivate()
            Return True
        End Function

        Private Shared Function FindShortcut(ByVal items As ToolbarItemBase.ItemCollection, ByVal keys As Keys) As MenuButtonItem
            For Each item As ToolbarItemBase In items
                Dim button As MenuButtonItem = TryCast(item, MenuButtonItem)
                If button IsNot Nothing AndAlso button.Enabled AndAlso button.Shortcut <> Shortcut.None _
                    AndAlso CType(button.Shortcut, Keys) = keys Then Return button
                If item.SubItems IsNot Nothing Then
                    Dim found As MenuButtonItem = FindShortcut(item.SubItems, keys)
                    If found IsNot Nothing Then Return found
                End If
            Next
            Return Nothing
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Application.RemoveMessageFilter(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Holds the bars at one side of a form, stacked by DockLine (the MenuBar first), and is as deep as its visible bars.</summary>
    Public Class ToolBarContainer
        Inherits Control

        Public Property Guid As Guid
        Public Property Manager As SandBarManager

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Arrange()
        End Sub

        Protected Overrides Sub OnDockChanged(ByVal e As EventArgs)
            MyBase.OnDockChanged(e)
            Arrange()
        End Sub

        Private Shared Function LineOf(ByVal c As Control) As Integer
            Dim bar As ToolBar = TryCast(c, ToolBar)
            If bar Is Nothing Then Return 0
            Return bar.DockLine
        End Function

        ''' <summary>Docks every bar to the container's side; Windows Forms docks the last child first, so line 1 goes last.</summary>
        Friend Sub Arrange()
            Dim bars As New List(Of Control)
            For Each c As Control In Controls
                Dim at As Integer = 0
                Do While at < bars.Count AndAlso LineOf(bars(at)) >= LineOf(c)
                    at += 1
                Loop
                bars.Insert(at, c)
            Next
            For i As Integer = 0 To bars.Count - 1
                Controls.SetChildIndex(bars(i), i)
                If Dock <> DockStyle.None AndAlso Dock <> DockStyle.Fill Then bars(i).Dock = Dock
            Next
            PerformLayout()
        End Sub

        Private Shared Function IsShown(ByVal c As Control) As Boolean
            If TypeOf c Is ToolBar Then Return DirectCast(c, ToolBar).Shown
            If TypeOf c Is MenuBar Then Return DirectCast(c, MenuBar).Shown
            Return c.Visible
        End Function

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim across As Boolean = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            Dim depth As Integer = 0
            For Each c As Control In Controls
                If IsShown(c) Then depth += If(across, c.Width, c.Height)
            Next
            If across Then
                If Width <> depth Then Width = depth
            ElseIf Height <> depth Then
                Height = depth
            End If
        End Sub
    End Class

    ''' <summary>Keeps the form and the renderer of its bars.</summary>
    Public Class SandBarManager
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Both properties are only stored: this stub's manager neither tracks the form's bars nor
        ''' hands the renderer to them, as the SandBar manager does.
        ''' </summary>
        Public Property OwnerForm As Form
        Public Property Renderer As Office2003Renderer
    End Class

    Public Class Office2003Renderer

        Public Enum Office2003ColorScheme
            Blue
        End Enum

        ''' <summary>
        ''' The colour scheme is only stored and this renderer draws nothing, so the bars keep the
        ''' default Windows Forms look rather than SandBar's Office 2003 colours.
        ''' </summary>
        Public Property ColorScheme As Office2003ColorScheme
    End Class

End Namespace
