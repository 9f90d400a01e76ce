Imports GarnoLio

Public Class LCDTests
    Private Shared Function Draw(ByVal lcd As LCD) As Bitmap
        Dim bmp As New Bitmap(lcd.Width, lcd.Height)
        lcd.DrawToBitmap(bmp, New Rectangle(0, 0, lcd.Width, lcd.Height))
        Return bmp
    End Function

    Private Shared Function Differs(ByVal a As Bitmap, ByVal b As Bitmap) As Integer
        Dim n As Integer
        For x As Integer = 0 To a.Width - 1 Step 2
            For y As Integer = 0 To a.Height - 1 Step 2
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub LookBackGroundFillAndTextChangeWhatIsDrawn()
        Using lcd As New LCD With {.Size = New Size(300, 150), .Look = LCD.Mode.LCD, .BackGroundFill = LCD.LCDBackColor.Orange}
            lcd.Text = "141"
            Dim orange As Bitmap = Draw(lcd)
            lcd.BackGroundFill = LCD.LCDBackColor.Blue
            Dim blue As Bitmap = Draw(lcd)
            lcd.Look = LCD.Mode.Classic
            Dim classic As Bitmap = Draw(lcd)
            lcd.Text = ""
            Dim blank As Bitmap = Draw(lcd)
            lcd.Text = "141"
            lcd.BackGroundFill = LCD.LCDBackColor.Orange
            lcd.Look = LCD.Mode.LCD

            ' The LCD fill is a gradient of the chosen colour; Classic is a plain near-white fill.
            Assert.True(orange.GetPixel(150, 5).R > 200 AndAlso orange.GetPixel(150, 5).B < 100)
            Assert.True(blue.GetPixel(150, 5).B > 200)
            Assert.Equal(Color.FromArgb(249, 249, 249).ToArgb(), classic.GetPixel(150, 5).ToArgb())
            ' The score itself is drawn: without text, far fewer pixels are the text colour.
            Assert.True(Differs(classic, blank) > 100)
            Assert.True(Differs(orange, Draw(lcd)) = 0)
            ' A control a few pixels wide, as while resizing, still paints.
            lcd.Size = New Size(3, 3)
            Draw(lcd)
        End Using
    End Sub
End Class
