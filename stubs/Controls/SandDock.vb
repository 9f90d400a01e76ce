' Stand-in for the TD.SandDock control library (docked, tabbed panes) and its TD.SandDock.Rendering
' namespace, which no package registry serves. A small replacement built on Windows Forms, written
' from DartPro's callers: only the types and members the program uses.
Imports System.Xml

Namespace TD.SandDock

    Public Enum DockingManager
        Whidbey
        Extended
    End Enum

    ''' <summary>Knows the DockContainers that name it as Manager; saves and restores their layout as XML.</summary>
    Public Class SandDockManager
        Inherits System.ComponentModel.Component

        Private ReadOnly _containers As New List(Of DockContainer)

        ''' <summary>
        ''' DockingManager, OwnerForm and Renderer are only stored in this stub and nothing reads
        ''' them, so panes cannot be dragged to another dock position. SandDock's DockingManager
        ''' setting chooses how that drag-docking behaves.
        ''' </summary>
        Public Property DockingManager As DockingManager
        Public Property OwnerForm As Form
        Public Property Renderer As Rendering.Office2003Renderer

        Friend Sub Register(ByVal container As DockContainer)
            If Not _containers.Contains(container) Then _containers.Add(container)
        End Sub

        Friend Sub Unregister(ByVal container As DockContainer)
            _containers.Remove(container)
        End Sub

        ''' <summary>Every pane of the managed containers, open or closed.</summary>
        Public Function GetDockControls() As DockControl()
            Dim all As New List(Of DockControl)
            For Each container As DockContainer In _containers
                all.AddRange(container.Panes())
            Next
            Return all.ToArray()
        End Function

        ''' <summary>Size of each container; collapsed state, open panes and selected pane of each of its groups.</summary>
        Public Function GetLayout() As String
            Dim doc As New XmlDocument()
            Dim root As XmlElement = doc.CreateElement("layout")
            doc.AppendChild(root)
            For Each container As DockContainer In _containers
                Dim ce As XmlElement = doc.CreateElement("container")
                ce.SetAttribute("guid", container.Guid.ToString())
                ce.SetAttribute("size", XmlConvert.ToString(container.Extent))
                For Each group As ControlLayoutSystem In container.Groups()
                    Dim ge As XmlElement = doc.CreateElement("group")
                    ge.SetAttribute("collapsed", XmlConvert.ToString(group.Collapsed))
                    For Each pane As DockControl In group.Panes
                        Dim pe As XmlElement = doc.CreateElement("pane")
                        pe.SetAttribute("guid", pane.Guid.ToString())
                        pe.SetAttribute("open", XmlConvert.ToString(pane.IsOpen))
                        pe.SetAttribute("selected", XmlConvert.ToString(pane Is group.SelectedControl))
                        ge.AppendChild(pe)
                    Next
                    ce.AppendChild(ge)
                Next
                root.AppendChild(ce)
            Next
            Return doc.OuterXml
        End Function

        ''' <summary>Applies a layout written by GetLayout; throws on text that is not such XML.</summary>
        Public Sub SetLayout(ByVal layout As String)
            Dim doc As New XmlDocument()
            doc.LoadXml(layout)
            If doc.DocumentElement.Name <> "layout" Then Throw New XmlException("Not a dock layout.")
            For Each ce As XmlElement In doc.DocumentElement.SelectNodes("container")
                Dim container As DockContainer = Nothing
                For Each c As DockContainer In _containers
                    If c.Guid.ToString() = ce.GetAttribute("guid") Then container = c
                Next
                If container Is Nothing Then Continue For
                Dim groups As List(Of ControlLayoutSystem) = container.Groups()
                Dim index As Integer = 0
                For Each ge As XmlElement In ce.SelectNodes("group")
                    If index >= groups.Count Then Exit For
                    Dim group As ControlLayoutSystem = groups(index)
                    index += 1
                    For Each pe As XmlElement In ge.SelectNodes("pane")
                        For Each pane As DockControl In group.Panes
                            If pane.Guid.ToString() <> pe.GetAttribute("guid") Then Continue For
                            pane.IsOpen = XmlConvert.ToBoolean(pe.GetAttribute("open"))
                            If XmlConvert.ToBoolean(pe.GetAttribute("selected")) Then group.SelectedControl = pane
                        Next
                    Next
                    group.Collapsed = XmlConvert.ToBoolean(ge.GetAttribute("collapsed"))
                Next
                container.Extent = XmlConvert.ToInt32(ce.GetAttribute("size"))
            Next
        End Sub
    End Class

    Public MustInherit Class LayoutSystemBase
    End Class

    ''' <summary>Splits its part of a container among its layout systems: Horizontal stacks them, Vertical sets them side by side.</summary>
    Public Class SplitLayoutSystem
        Inherits LayoutSystemBase

        Friend ReadOnly SplitMode As Orientation = Orientation.Horizontal
        Friend ReadOnly LayoutSystems As New List(Of LayoutSystemBase)

        Public Sub New(ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal splitMode As Orientation, ByVal layoutSystems As LayoutSystemBase())
            Me.SplitMode = splitMode
            Me.LayoutSystems.AddRange(layoutSystems)
        End Sub
    End Class

    ''' <summary>A group of panes shown as tabs, one at a time; collapsed it shows only its caption.</summary>
    Public Class ControlLayoutSystem
        Inherits LayoutSystemBase

        Friend ReadOnly Panes As New List(Of DockControl)
        Friend Container As DockContainer
        Friend Bounds As Rectangle
        Private _selected As DockControl
        Private _collapsed As Boolean

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal controls As DockControl(), ByVal selectedControl As DockControl)
            Panes.AddRange(controls)
            _selected = selectedControl
        End Sub

        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(ByVal value As Boolean)
                _collapsed = value
                If Container IsNot Nothing Then Container.UpdateSize()
            End Set
        End Property

        ''' <summary>The pane shown; an open one whenever the group has one.</summary>
        Friend Property SelectedControl As DockControl
            Get
                If _selected Is Nothing OrElse Not _selected.IsOpen Then
                    _selected = Nothing
                    For Each pane As DockControl In Panes
                        If pane.IsOpen Then Return pane
                    Next
                End If
                Return _selected
            End Get
            Set(ByVal value As DockControl)
                _selected = value
                If Container IsNot Nothing Then Container.UpdateSize()
            End Set
        End Property

        Friend Function OpenPanes() As List(Of DockControl)
            Return Panes.FindAll(Function(p) p.IsOpen)
        End Function
    End Class

    ''' <summary>
    ''' Docks to a side of the form and shows its panes as its LayoutSystem groups them: per group a
    ''' caption with a collapse button (and a close button for a Closable pane), the selected pane, and
    ''' tabs when more than one pane is open. The inner edge drags to resize, up to MaximumSize.
    ''' </summary>
    Public Class DockContainer
        Inherits Control

        Private Const SplitterWidth As Integer = 4
        Private Const CaptionHeight As Integer = 21
        Private Const TabHeight As Integer = 23
        Private Const ButtonWidth As Integer = 16
        Private _layoutSystem As SplitLayoutSystem
        Private _manager As SandDockManager
        Private _maximumSize As Integer
        Private _extent As Integer = 200
        Private _sizing As Boolean
        Private _dragging As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Guid As Guid

        Public Property Manager As SandDockManager
            Get
                Return _manager
            End Get
            Set(ByVal value As SandDockManager)
                If _manager IsNot Nothing Then _manager.Unregister(Me)
                _manager = value
                If value IsNot Nothing Then value.Register(Me)
            End Set
        End Property

        Public Property LayoutSystem As SplitLayoutSystem
            Get
                Return _layoutSystem
            End Get
            Set(ByVal value As SplitLayoutSystem)
                _layoutSystem = value
                Bind()
            End Set
        End Property

        ''' <summary>Largest depth of the container (height when docked top or bottom, else width); 0 for none.</summary>
        Public Shadows Property MaximumSize As Integer
            Get
                Return _maximumSize
            End Get
            Set(ByVal value As Integer)
                _maximumSize = value
                UpdateSize()
            End Set
        End Property

        ''' <summary>The depth the container has when a pane shows; kept while it is collapsed or empty.</summary>
        Friend Property Extent As Integer
            Get
                Return _extent
            End Get
            Set(ByVal value As Integer)
                _extent = Math.Max(value, SplitterWidth + CaptionHeight)
                UpdateSize()
            End Set
        End Property

        Private ReadOnly Property Across As Boolean
            Get
                Return Dock = DockStyle.Left OrElse Dock = DockStyle.Right
            End Get
        End Property

        Friend Function Groups() As List(Of ControlLayoutSystem)
            Dim list As New List(Of ControlLayoutSystem)
            AddGroups(_layoutSystem, list)
            Return list
        End Function

        Private Shared Sub AddGroups(ByVal system As LayoutSystemBase, ByVal list As List(Of ControlLayoutSystem))
            If TypeOf system Is ControlLayoutSystem Then
                list.Add(DirectCast(system, ControlLayoutSystem))
            ElseIf TypeOf system Is SplitLayoutSystem Then
                For Each child As LayoutSystemBase In DirectCast(system, SplitLayoutSystem).LayoutSystems
                    AddGroups(child, list)
                Next
            End If
        End Sub

        Friend Function Panes() As List(Of DockControl)
            Dim list As New List(Of DockControl)
            For Each group As ControlLayoutSystem In Groups()
                list.AddRange(group.Panes)
            Next
            Return list
        End Function

        Private Function ShownGroups() As List(Of ControlLayoutSystem)
            Return Groups().FindAll(Function(g) g.SelectedControl IsNot Nothing)
        End Function

        ''' <summary>Ties groups and panes to this container; a pane that no group lists joins the first group.</summary>
        Private Sub Bind()
            For Each c As Control In Controls
                If TypeOf c Is DockControl Then DirectCast(c, DockControl).Group = Nothing
            Next
            For Each group As ControlLayoutSystem In Groups()
                group.Container = Me
                For Each pane As DockControl In group.Panes
                    pane.Group = group
                Next
            Next
            For Each c As Control In Controls
                Dim pane As DockControl = TryCast(c, DockControl)
                If pane Is Nothing OrElse pane.Group IsNot Nothing Then Continue For
                If Groups().Count = 0 Then
                    If _layoutSystem Is Nothing Then _layoutSystem = New SplitLayoutSystem(250, 400)
                    _layoutSystem.LayoutSystems.Add(New ControlLayoutSystem(250, 400, New DockControl() {}, Nothing))
                    Groups()(0).Container = Me
                End If
                Groups()(0).Panes.Add(pane)
                pane.Group = Groups()(0)
            Next
            UpdateSize()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is DockControl Then Bind()
        End Sub

        ''' <summary>Sets the depth (none without an open pane, the caption when all is collapsed) and lays the panes out.</summary>
        Friend Sub UpdateSize()
            Dim shown As List(Of ControlLayoutSystem) = ShownGroups()
            Dim depth As Integer
            If shown.Count = 0 Then
                depth = 0
            ElseIf shown.TrueForAll(Function(g) g.Collapsed) Then
                depth = SplitterWidth + CaptionHeight
            Else
                depth = _extent
                If _maximumSize > 0 Then depth = Math.Min(depth, _maximumSize)
            End If
            _sizing = True
            If Across Then Width = depth Else Height = depth
            _sizing = False
            PerformLayout()
            Invalidate()
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            Dim shown As List(Of ControlLayoutSystem) = ShownGroups()
            If Not _sizing AndAlso shown.Count > 0 AndAlso Not shown.TrueForAll(Function(g) g.Collapsed) Then
                _extent = If(Across, Width, Height)
            End If
            MyBase.OnSizeChanged(e)
        End Sub

        Private Function SplitterBounds() As Rectangle
            Select Case Dock
                Case DockStyle.Left
                    Return New Rectangle(Width - SplitterWidth, 0, SplitterWidth, Height)
                Case DockStyle.Right
                    Return New Rectangle(0, 0, SplitterWidth, Height)
                Case DockStyle.Top
                    Return New Rectangle(0, Height - SplitterWidth, Width, SplitterWidth)
                Case Else
                    Return New Rectangle(0, 0, Width, SplitterWidth)
            End Select
        End Function

        Private Function ContentBounds() As Rectangle
            Dim r As Rectangle = ClientRectangle
            Select Case Dock
                Case DockStyle.Left
                    r.Width -= SplitterWidth
                Case DockStyle.Right
                    r.X += SplitterWidth
                    r.Width -= SplitterWidth
                Case DockStyle.Top
                    r.Height -= SplitterWidth
                Case Else
                    r.Y += SplitterWidth
                    r.Height -= SplitterWidth
            End Select
            Return r
        End Function

        Private Shared Function CaptionBounds(ByVal group As ControlLayoutSystem) As Rectangle
            Return New Rectangle(group.Bounds.X, group.Bounds.Y, group.Bounds.Width, CaptionHeight)
        End Function

        Private Shared Function CollapseButtonBounds(ByVal group As ControlLayoutSystem) As Rectangle
            Return New Rectangle(group.Bounds.Right - ButtonWidth - 2, group.Bounds.Y + 2, ButtonWidth, CaptionHeight - 4)
        End Function

        Private Shared Function CloseButtonBounds(ByVal group As ControlLayoutSystem) As Rectangle
            Dim r As Rectangle = CollapseButtonBounds(group)
            r.X -= ButtonWidth + 2
            Return r
        End Function

        Private Shared Function TabsBounds(ByVal group As ControlLayoutSystem) As Rectangle
            If group.OpenPanes().Count < 2 OrElse group.Collapsed Then Return Rectangle.Empty
            Return New Rectangle(group.Bounds.X, group.Bounds.Bottom - TabHeight, group.Bounds.Width, TabHeight)
        End Function

        Private Function TabBounds(ByVal group As ControlLayoutSystem) As List(Of KeyValuePair(Of DockControl, Rectangle))
            Dim list As New List(Of KeyValuePair(Of DockControl, Rectangle))
            Dim strip As Rectangle = TabsBounds(group)
            If strip.IsEmpty Then Return list
            Dim x As Integer = strip.X + 2
            For Each pane As DockControl In group.OpenPanes()
                Dim w As Integer = TextRenderer.MeasureText(pane.Text, Font).Width + 12
                If pane.TabImage IsNot Nothing Then w += 18
                list.Add(New KeyValuePair(Of DockControl, Rectangle)(pane, New Rectangle(x, strip.Y, w, strip.Height - 2)))
                x += w
            Next
            Return list
        End Function

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim shown As List(Of ControlLayoutSystem) = ShownGroups()
            Dim area As Rectangle = ContentBounds()
            Dim stacked As Boolean = _layoutSystem Is Nothing OrElse _layoutSystem.SplitMode = Orientation.Horizontal
            For i As Integer = 0 To shown.Count - 1
                If stacked Then
                    Dim h As Integer = area.Height \ shown.Count
                    shown(i).Bounds = New Rectangle(area.X, area.Y + i * h, area.Width, h)
                Else
                    Dim w As Integer = area.Width \ shown.Count
                    shown(i).Bounds = New Rectangle(area.X + i * w, area.Y, w, area.Height)
                End If
            Next
            For Each pane As DockControl In Panes()
                Dim group As ControlLayoutSystem = pane.Group
                Dim show As Boolean = pane Is group.SelectedControl AndAlso Not group.Collapsed
                If show Then
                    Dim r As Rectangle = group.Bounds
                    Dim bottom As Integer = If(TabsBounds(group).IsEmpty, r.Bottom, TabsBounds(group).Y)
                    pane.Bounds = New Rectangle(r.X, r.Y + CaptionHeight, r.Width, Math.Max(0, bottom - r.Y - CaptionHeight))
                End If
                pane.Visible = show
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.FillRectangle(SystemBrushes.ControlDark, SplitterBounds())
            For Each group As ControlLayoutSystem In ShownGroups()
                Dim pane As DockControl = group.SelectedControl
                Dim caption As Rectangle = CaptionBounds(group)
                Using brush As New Drawing2D.LinearGradientBrush(caption, SystemColors.ActiveCaption, SystemColors.GradientActiveCaption, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(brush, caption)
                End Using
                Dim textBounds As New Rectangle(caption.X + 4, caption.Y, caption.Width - 2 * ButtonWidth - 12, caption.Height)
                TextRenderer.DrawText(g, pane.Text, Font, textBounds, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                ' collapse button: a bar when expanded, a plus when collapsed
                Dim b As Rectangle = CollapseButtonBounds(group)
                Dim cx As Integer = b.X + b.Width \ 2, cy As Integer = b.Y + b.Height \ 2
                Using pen As New Pen(SystemColors.ActiveCaptionText, 2)
                    g.DrawLine(pen, cx - 4, cy, cx + 4, cy)
                    If group.Collapsed Then g.DrawLine(pen, cx, cy - 4, cx, cy + 4)
                    If pane.Closable Then
                        b = CloseButtonBounds(group)
                        cx = b.X + b.Width \ 2
                        g.DrawLine(pen, cx - 4, cy - 4, cx + 4, cy + 4)
                        g.DrawLine(pen, cx - 4, cy + 4, cx + 4, cy - 4)
                    End If
                End Using
                Dim strip As Rectangle = TabsBounds(group)
                If strip.IsEmpty Then Continue For
                g.FillRectangle(SystemBrushes.ControlLight, strip)
                For Each tab As KeyValuePair(Of DockControl, Rectangle) In TabBounds(group)
                    Dim r As Rectangle = tab.Value
                    g.FillRectangle(If(tab.Key Is pane, SystemBrushes.Window, SystemBrushes.Control), r)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    Dim x As Integer = r.X + 6
                    If tab.Key.TabImage IsNot Nothing Then
                        g.DrawImage(tab.Key.TabImage, New Rectangle(x, r.Y + (r.Height - 16) \ 2, 16, 16))
                        x += 18
                    End If
                    TextRenderer.DrawText(g, tab.Key.Text, Font, New Rectangle(x, r.Y, r.Right - x, r.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            If SplitterBounds().Contains(e.Location) Then
                _dragging = True
                Return
            End If
            For Each group As ControlLayoutSystem In ShownGroups()
                If CollapseButtonBounds(group).Contains(e.Location) Then
                    group.Collapsed = Not group.Collapsed
                    Return
                End If
                If group.SelectedControl.Closable AndAlso CloseButtonBounds(group).Contains(e.Location) Then
                    group.SelectedControl.Close()
                    Return
                End If
                For Each tab As KeyValuePair(Of DockControl, Rectangle) In TabBounds(group)
                    If tab.Value.Contains(e.Location) Then group.SelectedControl = tab.Key
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _dragging Then
                Dim depth As Integer
                Select Case Dock
                    Case DockStyle.Left : depth = e.X
                    Case DockStyle.Right : depth = Width - e.X
                    Case DockStyle.Top : depth = e.Y
                    Case Else : depth = Height - e.Y
                End Select
                If _maximumSize > 0 Then depth = Math.Min(depth, _maximumSize)
                Extent = depth
            ElseIf SplitterBounds().Contains(e.Location) Then
                Cursor = If(Across, Cursors.VSplit, Cursors.HSplit)
            Else
                Cursor = Cursors.Default
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragging = False
        End Sub
    End Class

    ''' <summary>A docked pane. Close hides it (without disposing it) and Open shows it again.</summary>
    Public Class DockControl
        Inherits Panel

        Friend Group As ControlLayoutSystem
        Private _open As Boolean = True
        Private _tabImage As Image

        Public Property Guid As Guid
        Public Property Closable As Boolean = True
        ''' <summary>
        ''' Floatable and FloatingSize are only stored here. The stub has no floating windows, so a
        ''' pane never leaves its container, whereas SandDock can float a pane in its own window.
        ''' </summary>
        Public Property Floatable As Boolean = True
        Public Property FloatingSize As Size

        Public Property TabImage As Image
            Get
                Return _tabImage
            End Get
            Set(ByVal value As Image)
                _tabImage = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        ''' <summary>The group that shows the pane as a tab.</summary>
        Public ReadOnly Property LayoutSystem As ControlLayoutSystem
            Get
                Return Group
            End Get
        End Property

        Friend Property IsOpen As Boolean
            Get
                Return _open
            End Get
            Set(ByVal value As Boolean)
                _open = value
                If Group IsNot Nothing AndAlso Group.Container IsNot Nothing Then
                    Group.Container.UpdateSize()
                Else
                    Visible = value
                End If
            End Set
        End Property

        Public Sub Open()
            If Group IsNot Nothing AndAlso Group.SelectedControl Is Nothing Then Group.SelectedControl = Me
            IsOpen = True
        End Sub

        Public Sub Close()
            IsOpen = False
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub
    End Class

End Namespace

Namespace TD.SandDock.Rendering

    Public Class Office2003Renderer

        Public Enum Office2003ColorScheme
            Blue
            Aqua
        End Enum

        ''' <summary>
        ''' The colour scheme is never read. The stub's DockContainer paints with system colours
        ''' whatever scheme is set, unlike SandDock's Office 2003 renderer, which draws in the
        ''' chosen scheme.
        ''' </summary>
        Public Property ColorScheme As Office2003ColorScheme
    End Class

End Namespace
