' Stand-in for the XPExplorerBar control library (a scrollable task pane of collapsible groups), which
' no package registry serves. A small replacement built on Windows Forms, written from DartPro's
' callers: only the types and members the program uses.

Namespace XPExplorerBar

    Public Class ExpandoEventArgs
        Inherits EventArgs

        Private ReadOnly _collapsed As Boolean

        Public Sub New(ByVal collapsed As Boolean)
            _collapsed = collapsed
        End Sub

        ''' <summary>True when the expando has just collapsed.</summary>
        Public ReadOnly Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
        End Property
    End Class

    ''' <summary>A scrollable pane that stacks its expandos from the top, 12 pixels apart and from the edges.</summary>
    Public Class TaskPane
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private Const Spacing As Integer = 12
        Private ReadOnly _expandos As ExpandoCollection
        Private ReadOnly _customSettings As New TaskPaneSettings()
        Private _initializing As Boolean

        Public Sub New()
            _expandos = New ExpandoCollection(Me)
            AutoScroll = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property Expandos As ExpandoCollection
            Get
                Return _expandos
            End Get
        End Property

        Public ReadOnly Property CustomSettings As TaskPaneSettings
            Get
                Return _customSettings
            End Get
        End Property

        ''' <summary>Takes a theme from a Windows theme library. Such a file can't be read here, so the pane keeps its own look.</summary>
        Public Sub UseCustomTheme(ByVal stylePath As String)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _initializing = False
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _initializing Then Return
            Dim y As Integer = Spacing + AutoScrollPosition.Y
            For Each expando As Expando In _expandos
                expando.SetBounds(Spacing, y, Math.Max(0, ClientSize.Width - 2 * Spacing), expando.Height)
                y += expando.Height + Spacing
            Next
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim startColor As Color = If(_customSettings.GradientStartColor.IsEmpty, Color.FromArgb(123, 162, 231), _customSettings.GradientStartColor)
            Dim endColor As Color = If(_customSettings.GradientEndColor.IsEmpty, Color.FromArgb(99, 117, 214), _customSettings.GradientEndColor)
            If ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then Return
            Using brush As New Drawing2D.LinearGradientBrush(ClientRectangle, startColor, endColor, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub

        Public Class TaskPaneSettings
            Public Property GradientStartColor As Color = Color.Empty
            Public Property GradientEndColor As Color = Color.Empty
        End Class

        Public Class ExpandoCollection
            Inherits System.Collections.ObjectModel.Collection(Of Expando)

            Private ReadOnly _pane As TaskPane

            Friend Sub New(ByVal pane As TaskPane)
                _pane = pane
            End Sub

            Public Sub AddRange(ByVal expandos As Expando())
                For Each expando As Expando In expandos
                    Add(expando)
                Next
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Expando)
                MyBase.InsertItem(index, item)
                _pane.Controls.Add(item)
                _pane.PerformLayout()
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                _pane.Controls.Remove(Me(index))
                MyBase.RemoveItem(index)
                _pane.PerformLayout()
            End Sub

            Protected Overrides Sub ClearItems()
                Do While Count > 0
                    RemoveItem(Count - 1)
                Loop
            End Sub

            Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Expando)
                RemoveItem(index)
                InsertItem(index, item)
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' A group with a title bar over its items. Clicking the title collapses it to the title bar or
    ''' expands it to ExpandedHeight, and raises StateChanged. Docked items fill the space under the title;
    ''' with AutoLayout the others span the width, 12 pixels in from the sides.
    ''' </summary>
    Public Class Expando
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const TitleHeight As Integer = 23
        Private Const ItemMargin As Integer = 12
        Private ReadOnly _items As ItemCollection
        Private _expandedHeight As Integer = 100
        Private _collapsed As Boolean
        Private _specialGroup As Boolean
        Private _titleImage As Image

        Public Event StateChanged(ByVal sender As Object, ByVal e As ExpandoEventArgs)

        Public Sub New()
            _items = New ItemCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            BackColor = Color.FromArgb(214, 223, 247)
            Height = _expandedHeight
        End Sub

        Public ReadOnly Property Items As ItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>
        ''' Animate is stored but never read in this stub, so a click collapses or expands the group
        ''' at once, while in XPExplorerBar a set Animate makes the change animate.
        ''' </summary>
        Public Property Animate As Boolean
        Public Property AutoLayout As Boolean

        Public Property SpecialGroup As Boolean
            Get
                Return _specialGroup
            End Get
            Set(ByVal value As Boolean)
                _specialGroup = value
                BackColor = If(value, Color.FromArgb(239, 243, 255), Color.FromArgb(214, 223, 247))
                Invalidate()
            End Set
        End Property

        Public Property TitleImage As Image
            Get
                Return _titleImage
            End Get
            Set(ByVal value As Image)
                _titleImage = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The height when expanded; Height follows it while the expando is expanded.</summary>
        Public Property ExpandedHeight As Integer
            Get
                Return _expandedHeight
            End Get
            Set(ByVal value As Integer)
                _expandedHeight = value
                If Not _collapsed Then
                    Height = value
                    If Parent IsNot Nothing Then Parent.PerformLayout()
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            PerformLayout()
        End Sub

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(1, TitleHeight, Math.Max(0, Width - 2), Math.Max(0, Height - TitleHeight - 1))
            End Get
        End Property

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If Not AutoLayout Then Return
            For Each c As Control In Controls
                If c.Dock = DockStyle.None Then
                    c.SetBounds(ItemMargin, 0, Math.Max(0, Width - 2 * ItemMargin), 0, BoundsSpecified.X Or BoundsSpecified.Width)
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button = MouseButtons.Left AndAlso e.Y < TitleHeight Then
                _collapsed = Not _collapsed
                Height = If(_collapsed, TitleHeight, _expandedHeight)
                If Parent IsNot Nothing Then Parent.PerformLayout()
                Invalidate()
                RaiseEvent StateChanged(Me, New ExpandoEventArgs(_collapsed))
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim title As New Rectangle(0, 0, Width, TitleHeight)
            If title.Width = 0 Then Return
            Dim left As Color = If(_specialGroup, Color.FromArgb(0, 73, 181), Color.White)
            Dim right As Color = If(_specialGroup, Color.FromArgb(41, 93, 206), Color.FromArgb(198, 211, 247))
            Dim textColor As Color = If(_specialGroup, Color.White, Color.FromArgb(33, 93, 198))
            Using brush As New Drawing2D.LinearGradientBrush(title, left, right, Drawing2D.LinearGradientMode.Horizontal)
                g.FillRectangle(brush, title)
            End Using
            Dim x As Integer = 6
            If _titleImage IsNot Nothing Then
                Dim size As Integer = TitleHeight - 4
                g.DrawImage(_titleImage, New Rectangle(4, 2, size, size))
                x += size + 2
            End If
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, Text, bold, New Rectangle(x, 0, Width - x - 22, TitleHeight), textColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End Using
            ' chevron: up when expanded, down when collapsed
            Dim cx As Integer = Width - 12, cy As Integer = TitleHeight \ 2
            Dim d As Integer = If(_collapsed, 1, -1)
            Using pen As New Pen(textColor, 2)
                g.DrawLines(pen, New Point() {New Point(cx - 4, cy - 2 * d), New Point(cx, cy + 2 * d), New Point(cx + 4, cy - 2 * d)})
            End Using
            Using pen As New Pen(right)
                g.DrawRectangle(pen, 0, TitleHeight - 1, Width - 1, Height - TitleHeight)
            End Using
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Public Class ItemCollection
            Inherits System.Collections.ObjectModel.Collection(Of Control)

            Private ReadOnly _expando As Expando

            Friend Sub New(ByVal expando As Expando)
                _expando = expando
            End Sub

            Public Sub AddRange(ByVal controls As Control())
                For Each c As Control In controls
                    Add(c)
                Next
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Control)
                MyBase.InsertItem(index, item)
                _expando.Controls.Add(item)
            End Sub

            Protected Overrides Sub RemoveItem(ByVal index As Integer)
                _expando.Controls.Remove(Me(index))
                MyBase.RemoveItem(index)
            End Sub

            Protected Overrides Sub ClearItems()
                Do While Count > 0
                    RemoveItem(Count - 1)
                Loop
            End Sub

            Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Control)
                RemoveItem(index)
                InsertItem(index, item)
            End Sub
        End Class
    End Class

End Namespace
