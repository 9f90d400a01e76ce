' Lets the user set how the scoreboard LCD preview looks and which text color it uses. Saved
' values from DartPro.ini in the program's folder seed the combos and preview on load, and each
' later change is pushed straight onto the lcd control.
Imports System.Drawing
Imports System.IO
Imports GarnoLio
Imports DartPro.Org.Mentalis.Files
Imports System.Windows.Forms


Public Class frmScoreBoardSettings

    Public strAppPath As String = Path.GetDirectoryName(Me.GetType.Assembly.Location)
    ''' <summary>
    ''' Field initializers run in declaration order, so strAppPath is already set when this path is
    ''' built.
    ''' </summary>
    Public ini As IniReader = New IniReader(strAppPath & "\DartPro.ini")

    Private Sub ScoreBoardSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assigning SelectedIndex raises the handlers below, so the saved look and cboColors'
        ' enabled state are applied here too; a stored index beyond the item range throws.
        cboMode.SelectedIndex = ini.ReadInteger("DartPro General Settings", "Look", 1)
        cboColors.SelectedIndex = ini.ReadInteger("DartPro General Settings", "BGColor", 0)
        lcd.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
        lcd.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
        lcd.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
        lcd.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
    End Sub

    Public Sub New()

        ' Dit is ten behoeve van het ontwerpen van het formulier vereist.
        InitializeComponent()

        ' Fix XP look and feel
        Application.EnableVisualStyles()
        Application.DoEvents()

        ' Voeg eventuele initialisaties toe na de aanroep InitializeComponent().

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColors.SelectedIndexChanged
        lcd.BackGroundFill = cboColors.SelectedIndex
    End Sub

    Private Sub cboMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMode.SelectedIndexChanged
        lcd.Look = cboMode.SelectedIndex
        ' The color combo is enabled only when the chosen index equals the LCD mode value.
        cboColors.Enabled = cboMode.SelectedIndex = GarnoLio.LCD.Mode.LCD
    End Sub

    Private Sub btnTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextColor.Click, Button3.Click
        Dim result As DialogResult
        Dim tempcolor As Color
        Dim Dialog As New ColorDialog
        result = Dialog.ShowDialog()
        ' On Cancel the preview keeps its current color.
        If result = Windows.Forms.DialogResult.OK Then
            lcd.CustomColor = True
            tempcolor = Dialog.Color()
            lcd.FontBlue = tempcolor.B
            lcd.FontGreen = tempcolor.G
            lcd.FontRed = tempcolor.R
        End If
    End Sub

    Private Sub btnDefaultTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultTextColor.Click
        ' These match the load defaults, so a reset gives the same color as an empty ini.
        lcd.CustomColor = False
        lcd.FontRed = 44
        lcd.FontGreen = 66
        lcd.FontBlue = 100
    End Sub

End Class
