''' <summary>
''' A custom-painted display control that shows its Text either as a segment-style readout on a
''' coloured gradient panel (Mode.LCD) or as centred text on a plain light panel (Mode.Classic).
''' Each repaint runs in two stages within one WM_PAINT: OnPaintBackground calls DrawFill, which
''' fills the panel and, unless CustomColor is True, loads the preset text colour for the chosen
''' BackGroundFill into aFontColor; the Paint handler then reads that array to draw the text. In LCD
''' mode the handler also draws faint unlit "8" cells and a soft drop shadow rendered through a
''' quarter-size bitmap. Two fonts are loaded from embedded resources at construction and picked per
''' mode, and every property setter except CustomColor repaints at once.
''' </summary>
Public Class LCD

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        ' Control Tuning
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
        ControlStyles.DoubleBuffer Or _
        ControlStyles.UserPaint, True)
        ' ResizeRedraw repaints the whole client area on every resize, which the gradient and the
        ' centred Classic text need because both depend on the current size.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.UpdateStyles()
        ' Add Font
        AddFonts()

    End Sub

    Public Enum Mode
        LCD
        Classic
    End Enum
    Public Enum LCDBackColor
        Blue = 0
        Blueish = 1
        DarkBlue = 2
        Gray = 3
        DarkGrey = 4
        LightGreen = 5
        DarkGreen = 6
        Orange = 7
        Pink = 8
        Purple = 9
        Red = 10
        DarkRed = 11
        Yellow = 12
        DarkYellow = 13
        Gold = 14
    End Enum
    Private strFront As String
    ''' <summary>
    ''' Point size of the display font; it also feeds the shadow offset FC in the Paint handler.
    ''' </summary>
    Private sFontSize As Single = 87.75
    Private intLCDBackColor As LCDBackColor = LCDBackColor.Orange
    Private intLook As Mode = Mode.Classic
    Private fntc As New Drawing.Text.PrivateFontCollection
    ''' <summary>
    ''' Text colour as red, green, blue at indexes 0, 1, 2; in LCD mode DrawFill overwrites it with
    ''' a preset on each paint unless blCustomColors is True.
    ''' </summary>
    Private aFontColor() As Integer = {44, 66, 100}
    Private strText As String = "501"
    ''' <summary>
    ''' Number of digit cells; it drives both the right-alignment padding (Align) and the unlit cell
    ''' string (BackDigits).
    ''' </summary>
    Private intDigits As Integer = 3
    Private blCustomColors As Boolean = False

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Runs before the Paint handler in the same pass, so the text colour DrawFill picks here
        ' is the one the text is drawn with.
        Me.DrawFill(e)
    End Sub
    Sub DrawFill(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' If the bounds rectangle is empty, don't bother drawing anything
        Dim rClip As Rectangle = Me.ClientRectangle
        If rClip.IsEmpty = True Then Exit Sub

        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' Classic returns before the preset step, so aFontColor keeps whatever it last held: the
        ' initial value, user-set values, or the preset from the last LCD paint.
        If intLook = Mode.Classic Then

            Using brFill As New SolidBrush(Color.FromArgb(249, 249, 249))
                g.FillRectangle(brFill, Me.ClientRectangle)
            End Using
            ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
            Exit Sub
        End If
        ' Create a color blend 
        Dim c0 As Color, c1 As Color
        Dim cBorder As Color
        ' Each case sets the gradient's top colour c0, bottom colour c1 and the border colour,
        ' then copies a preset text colour: DarkGrey gives 84,0,0, DarkGreen 0,114,0, DarkRed
        ' 255,0,0 and every other case 44,66,100.
        Select Case intLCDBackColor

            Case LCDBackColor.Blue
                c0 = Color.FromArgb(177, 227, 239)
                c1 = Color.FromArgb(57, 172, 217)
                cBorder = Color.FromArgb(44, 66, 100)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Blueish
                c0 = Color.FromArgb(231, 232, 237)
                c1 = Color.FromArgb(170, 166, 203)
                cBorder = Color.FromArgb(44, 66, 100)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.DarkBlue
                c0 = Color.FromArgb(154, 205, 254)
                c1 = Color.FromArgb(2, 2, 236)
                cBorder = Color.FromArgb(0, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Gray
                c0 = Color.FromArgb(251, 251, 251)
                c1 = Color.FromArgb(192, 192, 192)
                cBorder = Color.FromArgb(80, 80, 80)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.DarkGrey
                c0 = Color.FromArgb(225, 225, 225)
                c1 = Color.FromArgb(140, 140, 140)
                cBorder = Color.FromArgb(0, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {84, 0, 0}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.LightGreen
                c0 = Color.FromArgb(196, 241, 184)
                c1 = Color.FromArgb(65, 200, 38)
                cBorder = Color.FromArgb(0, 163, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.DarkGreen
                c0 = Color.FromArgb(174, 251, 140)
                c1 = Color.FromArgb(43, 187, 27)
                cBorder = Color.FromArgb(0, 163, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {0, 114, 0}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Orange
                c0 = Color.FromArgb(254, 229, 30)
                c1 = Color.FromArgb(244, 148, 33)
                cBorder = Color.FromArgb(255, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Pink
                c0 = Color.FromArgb(247, 179, 220)
                c1 = Color.FromArgb(237, 82, 175)
                cBorder = Color.FromArgb(153, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Purple
                c0 = Color.FromArgb(225, 199, 243)
                c1 = Color.FromArgb(163, 78, 220)
                cBorder = Color.FromArgb(153, 0, 104)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Red
                c0 = Color.FromArgb(250, 209, 209)
                c1 = Color.FromArgb(231, 46, 43)
                cBorder = Color.FromArgb(255, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.DarkRed
                c0 = Color.FromArgb(255, 0, 0)
                c1 = Color.FromArgb(0, 0, 0)
                cBorder = Color.FromArgb(255, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {255, 0, 0}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Yellow
                c0 = Color.FromArgb(250, 250, 209)
                c1 = Color.FromArgb(220, 219, 27)
                cBorder = Color.FromArgb(44, 66, 100)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.DarkYellow
                c0 = Color.FromArgb(231, 230, 50)
                c1 = Color.FromArgb(116, 117, 0)
                cBorder = Color.FromArgb(0, 0, 0)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
            Case LCDBackColor.Gold
                c0 = Color.FromArgb(255, 247, 213)
                c1 = Color.FromArgb(241, 198, 0)
                cBorder = Color.FromArgb(44, 66, 100)
                If blCustomColors = False Then
                    For i As Integer = 0 To 2
                        aFontColor.SetValue(New Integer() {44, 66, 100}.GetValue(i), i)
                    Next
                End If
        End Select

        ' Vertical mode puts c0 along the top edge and blends to c1 at the bottom.
        Dim bg As New Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, c0, c1, Drawing2D.LinearGradientMode.Vertical _
        )
        e.Graphics.FillRectangle(bg, Me.ClientRectangle)
        bg.Dispose()

        ' Add Border
        ControlPaint.DrawBorder(e.Graphics, New Rectangle(0, 0, Me.Width, Me.Height), cBorder, ButtonBorderStyle.Solid)

    End Sub
    ''' <summary>
    ''' Draws the text over the background DrawFill has already painted, using the font colour it
    ''' left in aFontColor.
    ''' </summary>
    Private Sub GarnoLio_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' If the bounds rectangle is empty, don't bother drawing anything
        If Me.ClientRectangle.IsEmpty = True Then Exit Sub


        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' Create BackLayer
        Dim bmpShadow As New System.Drawing.Bitmap(Math.Max(1, Me.ClientSize.Width \ 4), Math.Max(1, Me.ClientSize.Height \ 4))
        ' bmpShadow is a quarter of the client size, at least 1 by 1 because Bitmap rejects a zero
        ' dimension; it is later stretched four times onto the control, which softens the shadow.
        Dim gx As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmpShadow)
        gx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        gx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Set Font
        ' Mono's libgdiplus lists a private collection's families in no fixed order and draws no
        ' glyphs from them, so the installed family of the same name is taken, in name order (the
        ' embedded fonts' names sort as Mode's members).
        Dim fntf As System.Drawing.FontFamily = New System.Drawing.FontFamily(fntc.Families.OrderBy(Function(f) f.Name).ElementAt(intLook).Name)
        ' The size is in points, so the pixel height depends on the screen DPI; the default 87.75
        ' pt comes to 117 px at 96 DPI.
        Dim fnt As Font = New System.Drawing.Font(fntf, sFontSize, FontStyle.Regular, GraphicsUnit.Point)

        ' First draw BackDigits
        If intLook = Mode.LCD Then
            Using brBack As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(50, 255, 255, 255))
                ' These translucent "8" cells start at the same 8,8 origin as the text; with a
                ' monospaced font the real digits, drawn later and right-aligned, land exactly on
                ' top of them.
                e.Graphics.DrawString(BackDigits(strText), fnt, brBack, 8, 8, System.Drawing.StringFormat.GenericTypographic)
            End Using
        End If

        ' Calculate, IF needed Offset due to Textanchor and Rotation
        Dim XToff As Single = 0.0F ' Text Xoffset
        Dim YToff As Single = 0.0F ' Text Yoffset

        ' Calculate, if needed, anchor Offset
        If intLook = Mode.LCD Then
            ' LCD text is right-aligned by shifting it by the width of the missing digits: with
            ' Digits 3 and Text "7", Align gives "00" and the 7 starts two cells in, over the last
            ' "8"; with "1.5" the separator is not counted, so Align gives "0".
            XToff = e.Graphics.MeasureString(Align(strText), fnt, -1, System.Drawing.StringFormat.GenericTypographic).Width
        Else
            ' Classic centres the text; the +8 drawing origin cancels the -8 horizontally, so with
            ' Width 200 and text width 120 XToff is 32 and the text starts at 40. Vertically the
            ' net offset is (Height - height)/2 + 12.
            YToff = (Me.Height - e.Graphics.MeasureString(strText, fnt, -1, System.Drawing.StringFormat.GenericTypographic).Height) / 2 + 4
            XToff = (Me.Width - e.Graphics.MeasureString(strText, fnt, -1, System.Drawing.StringFormat.GenericTypographic).Width) / 2 - 8
        End If

        ' Draw Shadow to BackLayer - Right, own Font has to be shadowed
        If intLook = Mode.LCD Then


            ' Calculate wanted shadow offset
            ' Well, these Values work with Pixelates (dotty) LEDs. If you want to use elder
            ' Style LEDs (pix by pix) like VFD, you have to adjust XY-Offsets, Value 2 and Draw Details
            Dim FC As Single = (Me.sFontSize - 87) / 210 + 2
            ' The matrix scales by 0.25 and then moves by FC bitmap pixels; the default 87.75 pt
            ' gives FC of about 2.0036. After the fourfold stretch the shadow sits about 4 × FC,
            ' roughly 8 px, right of and below the text.
            Dim a1 As New System.Drawing.Drawing2D.Matrix(0.25, 0, 0, 0.25, FC, FC)

            ' First rotate/shear/scale Backbuffer
            gx.Transform() = a1

            ' Now draw Shadow and get bitmap
            Using brShadow As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(55, 44, 66, 100))
                ' Same origin as the main text, so the only displacement between text and shadow
                ' comes from FC in the transform.
                gx.DrawString(strText, fnt, brShadow, 8 + XToff, 8 + YToff, System.Drawing.StringFormat.GenericTypographic)
            End Using

            ' Finaly, Draw the shadow to the Control
            e.Graphics.DrawImage(bmpShadow, Me.ClientRectangle, 0, 0, bmpShadow.Width, bmpShadow.Height, System.Drawing.GraphicsUnit.Pixel)
        End If

        ' GetValue returns Object, so the components are converted late-bound; Color.FromArgb
        ' throws ArgumentException if any of them lies outside 0 to 255, so a bad FontRed,
        ' FontGreen or FontBlue value fails here at paint time.
        Using brText As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(250, aFontColor.GetValue(0), aFontColor.GetValue(1), aFontColor.GetValue(2)))
            e.Graphics.DrawString(strText, fnt, brText, 8 + XToff, 8 + YToff, System.Drawing.StringFormat.GenericTypographic)
        End Using

        ' Clear BackLayer
        gx.Dispose()
        fnt.Dispose()
        ' The bitmap is released only after the Graphics drawing on it has been disposed.
        bmpShadow.Dispose()

    End Sub

#Region " Utilities "

    ''' <summary>
    ''' Returns one "0" for each digit cell the score leaves empty, counting at most one separator
    ''' as zero width. For example, Digits 3 and "12" give "0", and "1,5" gives "0" because only two
    ''' of its characters are digits.
    ''' </summary>
    Private Function Align(ByVal Score As String) As String
        Dim iCount As Integer = 0
        If Score.Split(",").Length > 1 Then iCount = 1
        If Score.Split(".").Length > 1 Then iCount = 1

        For i As Integer = 1 To Me.Digits - (Score.Length - iCount)
            Align = Align & "0"
        Next
    End Function
    ''' <summary>
    ''' Builds Digits "8" cells and inserts the score's separator so that the fractional cells match
    ''' the text. With Digits 3 and "12,5", "888" gets a comma at index 3 - 1 = 2, giving "88,8".
    ''' Math.Max keeps the index at 0 or above when the fraction is longer than Digits.
    ''' </summary>
    Private Function BackDigits(ByVal Score As String) As String
        Dim s As String
        For i As Integer = 1 To Me.Digits
            s = s & "8"
        Next
        If Score.Split(",").Length > 1 Then
            s = s.Insert(Math.Max(0, Me.Digits - Score.Split(",")(1).ToString.Length), ",")
        End If
        If Score.Split(".").Length > 1 Then
            s = s.Insert(Math.Max(0, Me.Digits - Score.Split(".")(1).ToString.Length), ".")
        End If
        Return s
    End Function

#End Region

#Region " Properties "

    ''' <summary>
    ''' The DefaultValue matches the initial strText, so the designer leaves the property out of the
    ''' generated code until it changes; Refresh invalidates and repaints at once.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), System.ComponentModel.DefaultValue("501"), System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal Value As String)
            strText = Value
            MyBase.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Changing the size also moves the LCD shadow, since FC is derived from it.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Description("Set FontSize in point")> Public Property TextSize() As Single
        Get
            Return sFontSize
        End Get
        Set(ByVal Value As Single)
            sFontSize = Value
            MyBase.Refresh()
        End Set
    End Property
    Public Property BackGroundFill() As LCDBackColor
        Get
            Return intLCDBackColor
        End Get
        Set(ByVal Value As LCDBackColor)
            intLCDBackColor = Value
            MyBase.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Switching the mode also switches the font, because the Paint handler picks the family at the
    ''' index of this value.
    ''' </summary>
    Public Property Look() As Mode
        Get
            Return intLook
        End Get
        Set(ByVal Value As Mode)
            intLook = Value
            MyBase.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Used only in LCD mode, for padding and the unlit cells; Classic ignores it.
    ''' </summary>
    Public Property Digits() As Integer
        Get
            Return intDigits
        End Get
        Set(ByVal Value As Integer)
            intDigits = Value
            MyBase.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' In LCD mode DrawFill replaces this on the next paint unless CustomColor is True, so set
    ''' CustomColor first; the value is not range-checked here.
    ''' </summary>
    Public Property FontRed() As Integer
        Get
            Return aFontColor.GetValue(0)
        End Get
        Set(ByVal Value As Integer)
            aFontColor.SetValue(Value, 0)
            MyBase.Refresh()
        End Set
    End Property

    Public Property FontGreen() As Integer
        Get
            Return aFontColor.GetValue(1)
        End Get
        Set(ByVal Value As Integer)
            aFontColor.SetValue(Value, 1)
            MyBase.Refresh()
        End Set
    End Property

    Public Property FontBlue() As Integer
        Get
            Return aFontColor.GetValue(2)
        End Get
        Set(ByVal Value As Integer)
            aFontColor.SetValue(Value, 2)
            MyBase.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' The setter does not repaint; the change takes effect at the next paint, for example the
    ''' Refresh from a later font colour setter.
    ''' </summary>
    Public Property CustomColor() As Boolean
        Get
            Return blCustomColors
        End Get
        Set(ByVal Value As Boolean)
            blCustomColors = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Each embedded font is read fully into a managed array, copied into a block of unmanaged
    ''' memory, registered with the private collection, then freed. The resource names carry the
    ''' GarnoLio root namespace prefix, and fonts are later picked by sorted family name, not by the
    ''' order they are loaded here.
    ''' </summary>
    Public Sub AddFonts()

        Dim s1 As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("GarnoLio.DartProLCDMonoSpaced.ttf")
        Dim fontMemPointer1 As System.IntPtr = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(CType(s1.Length, Integer))
        ' A VB array bound is the upper index, so this array has Length + 1 elements; only the
        ' first Length bytes are read and copied.
        Dim fontdata1(CType(s1.Length, Integer)) As Byte
        s1.Read(fontdata1, 0, CType(s1.Length, Integer))
        System.Runtime.InteropServices.Marshal.Copy(fontdata1, 0, fontMemPointer1, CType(s1.Length, Integer))
        fntc.AddMemoryFont(fontMemPointer1, CType(s1.Length, Integer))
        s1.Close()
        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(fontMemPointer1)

        Dim s2 As System.IO.Stream = Me.GetType().Assembly.GetManifestResourceStream("GarnoLio.DartProTimes.ttf")
        Dim fontMemPointer2 As System.IntPtr = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(CType(s2.Length, Integer))
        Dim fontdata2(CType(s2.Length, Integer)) As Byte
        s2.Read(fontdata2, 0, CType(s2.Length, Integer))
        System.Runtime.InteropServices.Marshal.Copy(fontdata2, 0, fontMemPointer2, CType(s2.Length, Integer))
        fntc.AddMemoryFont(fontMemPointer2, CType(s2.Length, Integer))
        s2.Close()
        System.Runtime.InteropServices.Marshal.FreeCoTaskMem(fontMemPointer2)

    End Sub

End Class
