' Stand-in for the Divelements.WizardFramework control library (wizard pages), which no package
' registry serves. A small replacement built on Windows Forms, written from DartPro's callers: only the
' types and members the program uses.

Namespace Divelements.WizardFramework

    ''' <summary>
    ''' Shows its SelectedPage with Back, Next, Finish and Cancel buttons. Next and Back follow the page's
    ''' NextPage and PreviousPage as they are at the click. Finish closes the form with DialogResult.OK,
    ''' Cancel with DialogResult.Cancel. Inner pages get a banner with their Text and Description; the
    ''' introduction and finish pages get the MarginImage at their left.
    ''' </summary>
    Public Class Wizard
        Inherits Control

        Private Const BannerHeight As Integer = 64
        Private Const MarginWidth As Integer = 164
        Private Const FooterHeight As Integer = 48
        Private ReadOnly _back As New Button()
        Private ReadOnly _next As New Button()
        Private ReadOnly _finish As New Button()
        Private ReadOnly _cancel As New Button()
        Private _selectedPage As WizardPage
        Private _bannerImage As Image
        Private _marginImage As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            _back.Text = "< &Back"
            _next.Text = "&Next >"
            _finish.Text = "&Finish"
            _cancel.Text = "Cancel"
            AddHandler _back.Click, AddressOf OnBack
            AddHandler _next.Click, AddressOf OnNext
            AddHandler _finish.Click, Sub(s, e) CloseForm(DialogResult.OK)
            AddHandler _cancel.Click, Sub(s, e) CloseForm(DialogResult.Cancel)
            Controls.AddRange(New Control() {_back, _next, _finish, _cancel})
            UpdateButtons()
        End Sub

        Public Property BannerImage As Image
            Get
                Return _bannerImage
            End Get
            Set(ByVal value As Image)
                _bannerImage = value
                Invalidate()
            End Set
        End Property

        Public Property MarginImage As Image
            Get
                Return _marginImage
            End Get
            Set(ByVal value As Image)
                _marginImage = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The page shown; its BeforeDisplay is raised before it shows.</summary>
        Public Property SelectedPage As WizardPage
            Get
                Return _selectedPage
            End Get
            Set(ByVal value As WizardPage)
                If value IsNot Nothing Then value.RaiseBeforeDisplay()
                _selectedPage = value
                For Each c As Control In Controls
                    If TypeOf c Is WizardPage Then c.Visible = c Is value
                Next
                UpdateButtons()
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is WizardPage Then e.Control.Visible = e.Control Is _selectedPage
        End Sub

        Friend Sub UpdateButtons()
            Dim page As WizardPage = _selectedPage
            _back.Enabled = page IsNot Nothing AndAlso page.PreviousPage IsNot Nothing
            _next.Enabled = page IsNot Nothing AndAlso page.NextPage IsNot Nothing AndAlso page.AllowMoveNext
            _finish.Enabled = TypeOf page Is FinishPage
        End Sub

        Private Sub OnNext(ByVal sender As Object, ByVal e As EventArgs)
            Dim page As WizardPage = _selectedPage
            If page Is Nothing OrElse page.NextPage Is Nothing OrElse Not page.AllowMoveNext Then Return
            Dim args As New System.ComponentModel.CancelEventArgs()
            page.RaiseBeforeMoveNext(args)
            If Not args.Cancel Then SelectedPage = page.NextPage
        End Sub

        Private Sub OnBack(ByVal sender As Object, ByVal e As EventArgs)
            If _selectedPage IsNot Nothing AndAlso _selectedPage.PreviousPage IsNot Nothing Then SelectedPage = _selectedPage.PreviousPage
        End Sub

        Private Sub CloseForm(ByVal result As DialogResult)
            Dim form As Form = FindForm()
            If form Is Nothing Then Return
            form.DialogResult = result
            If Not form.Modal Then form.Close()
        End Sub

        Private ReadOnly Property IsOuterPage As Boolean
            Get
                Return TypeOf _selectedPage Is IntroductionPage OrElse TypeOf _selectedPage Is FinishPage
            End Get
        End Property

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            Dim x As Integer = Width - 8
            For Each b As Button In New Button() {_cancel, _finish, _next, _back}
                x -= b.Width + 6
                b.Location = New Point(x, Height - (FooterHeight + b.Height) \ 2)
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim footerTop As Integer = Height - FooterHeight
            If IsOuterPage Then
                Dim margin As New Rectangle(0, 0, MarginWidth, footerTop)
                g.FillRectangle(SystemBrushes.ActiveCaption, margin)
                If _marginImage IsNot Nothing Then
                    g.SetClip(margin)
                    g.DrawImage(_marginImage, New Rectangle(0, 0, _marginImage.Width, _marginImage.Height))
                    g.ResetClip()
                End If
            ElseIf _selectedPage IsNot Nothing Then
                g.FillRectangle(SystemBrushes.Window, 0, 0, Width, BannerHeight)
                Dim textRight As Integer = Width - 8
                If _bannerImage IsNot Nothing Then
                    textRight -= _bannerImage.Width
                    g.DrawImage(_bannerImage, New Rectangle(textRight, (BannerHeight - _bannerImage.Height) \ 2, _bannerImage.Width, _bannerImage.Height))
                End If
                Using bold As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, _selectedPage.Text, bold, New Rectangle(16, 10, textRight - 16, 18), SystemColors.WindowText, TextFormatFlags.Left)
                End Using
                TextRenderer.DrawText(g, _selectedPage.Description, Font, New Rectangle(32, 30, textRight - 32, 30), _selectedPage.DescriptionColor, TextFormatFlags.Left Or TextFormatFlags.WordBreak)
                g.DrawLine(SystemPens.ControlDark, 0, BannerHeight, Width, BannerHeight)
            End If
            g.DrawLine(SystemPens.ControlDark, 0, footerTop, Width, footerTop)
        End Sub
    End Class

    ''' <summary>A page of a Wizard.</summary>
    Public Class WizardPage
        Inherits Panel

        Private _allowMoveNext As Boolean = True
        Private _description As String
        Private _descriptionColor As Color = SystemColors.WindowText

        Public Event BeforeDisplay As EventHandler
        Public Event BeforeMoveNext As System.ComponentModel.CancelEventHandler

        Public Property NextPage As WizardPage
        Public Property PreviousPage As WizardPage

        ''' <summary>Enables the Next button; it takes effect at once.</summary>
        Public Property AllowMoveNext As Boolean
            Get
                Return _allowMoveNext
            End Get
            Set(ByVal value As Boolean)
                _allowMoveNext = value
                Dim wizard As Wizard = TryCast(Parent, Wizard)
                If wizard IsNot Nothing Then wizard.UpdateButtons()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Public Property DescriptionColor As Color
            Get
                Return _descriptionColor
            End Get
            Set(ByVal value As Color)
                _descriptionColor = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        ''' <summary>The text under the title of an introduction or finish page.</summary>
        Friend Overridable ReadOnly Property BodyText As String
            Get
                Return Nothing
            End Get
        End Property

        Friend Sub RaiseBeforeDisplay()
            RaiseEvent BeforeDisplay(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseBeforeMoveNext(ByVal e As System.ComponentModel.CancelEventArgs)
            RaiseEvent BeforeMoveNext(Me, e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Parent IsNot Nothing Then Parent.Invalidate()
            Invalidate()
        End Sub

        ''' <summary>An introduction or finish page shows its Text as a title over its BodyText.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not (TypeOf Me Is IntroductionPage OrElse TypeOf Me Is FinishPage) Then Return
            Using title As New Font(Font.FontFamily, 12, FontStyle.Bold)
                TextRenderer.DrawText(e.Graphics, Text, title, New Rectangle(0, 0, Width, 36), ForeColor, TextFormatFlags.Left Or TextFormatFlags.WordBreak)
            End Using
            TextRenderer.DrawText(e.Graphics, BodyText, Font, New Rectangle(0, 40, Width, Height - 40), ForeColor, TextFormatFlags.Left Or TextFormatFlags.WordBreak)
        End Sub
    End Class

    Public Class IntroductionPage
        Inherits WizardPage

        Private _introductionText As String

        Public Property IntroductionText As String
            Get
                Return _introductionText
            End Get
            Set(ByVal value As String)
                _introductionText = value
                Invalidate()
            End Set
        End Property

        Friend Overrides ReadOnly Property BodyText As String
            Get
                Return _introductionText
            End Get
        End Property
    End Class

    Public Class FinishPage
        Inherits WizardPage

        Private _finishText As String

        Public Property FinishText As String
            Get
                Return _finishText
            End Get
            Set(ByVal value As String)
                _finishText = value
                Invalidate()
            End Set
        End Property

        Friend Overrides ReadOnly Property BodyText As String
            Get
                Return _finishText
            End Get
        End Property
    End Class

End Namespace
