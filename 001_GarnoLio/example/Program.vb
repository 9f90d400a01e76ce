' Puts a GarnoLio LCD showing a score on a form.
Module Program
    Sub Main()
        Dim frm As New Form With {.Text = "GarnoLio LCD", .ClientSize = New Size(300, 150)}
        Dim lcd As New GarnoLio.LCD With {.Dock = DockStyle.Fill, .Look = GarnoLio.LCD.Mode.LCD, .BackGroundFill = GarnoLio.LCD.LCDBackColor.Orange}
        lcd.Text = "141"
        frm.Controls.Add(lcd)
        Application.Run(frm)
    End Sub
End Module
