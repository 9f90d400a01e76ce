' Redraws the chart of whichever MDI child form is active in CT.frmContainer, picking that form's
' DrawGraph by its Name and passing it a date range and a chart span. On load the window geometry
' is restored from DartPro.ini and each form is drawn over all dates with the span last saved for
' it. Go redraws with the chosen dates and span, and closing saves the span and the geometry.
' Target practice instead uses the shared blMPRChart, intChartNumber, intChartPart and
' strChartUnit values, which are set through a settings dialog. Five check boxes recolour chart
' series 0 to 4.
Imports Microsoft.Win32
Imports DartPro.Org.Mentalis.Files
Imports System.IO

Public Class frmDataAnalysis
    ''' <summary>
    ''' Field initializers run before the constructor body, so the folder and ini path are fixed
    ''' before InitializeComponent and Load run.
    ''' </summary>
    Public strAppPath As String = Path.GetDirectoryName(Me.GetType().Assembly.Location) 'Returns the path to DartPro.exe
    ''' <summary>
    ''' Every setting this form reads or writes goes through this one reader on DartPro.ini beside
    ''' the executable.
    ''' </summary>
    Public ini As IniReader = New IniReader(strAppPath & "\DartPro.ini")

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmDataAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stores this instance in CT so code outside the form can reach it through
        ' CT.frmDataAnalysis.
        CT.frmDataAnalysis = Me
        'Set up the screen to center of te primary screen
        Dim Left As Integer = (SystemInformation.PrimaryMonitorSize.Width - Me.Width) / 2
        ' The centre is computed from the designer size, because the saved height and width are
        ' applied only afterwards. For example, a 1920 pixel wide monitor and a 700 pixel wide
        ' form give Left = (1920 - 700) / 2 = 610. The / gives a Double, which is rounded into the
        ' Integer.
        Dim Top As Integer = (SystemInformation.PrimaryMonitorSize.Height - Me.Height) / 2

        'Read what we saved last time for the window size
        Me.Top = ini.ReadInteger("Charts", "StartUpTop", Top)
        ' The computed centre, 550 and 700 are used only when the key is missing from the Charts
        ' section.
        Me.Left = ini.ReadInteger("Charts", "StartUpLeft", Left)
        Me.Height = ini.ReadInteger("Charts", "StartUpHeight", 550)
        Me.Width = ini.ReadInteger("Charts", "StartUpWidth", 700)


        ' Capping both pickers at Now blocks future dates. Starting the begin date at its MinDate
        ' makes the first range cover all recorded dates.
        dtpEndDate.MaxDate = Now
        dtpBeginDate.MaxDate = Now
        dtpBeginDate.Value = dtpBeginDate.MinDate

        ' An active MDI child is required here, because its Name chooses which form is drawn.
        Dim strName As String = CT.frmContainer.ActiveMdiChild.Name

        'Here we detect which page is activated and load the appropriate graph
        Select Case strName
            Case "frm301" 'PracTice 301 Form
                ' Each form reads its span from its own ini section, and several section names
                ' differ from the form names (frmStamina uses Average, frmDoubles uses Round The
                ' Board). These names must match the ones written in frmDataAnalysis_Closing, or
                ' the saved span is never read back.
                CT.frm301.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("301", "Chart", "Average Per Month"))

            Case "frm501"
                CT.frm501.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("501", "Chart", "Average Per Month"))

            Case "frmStamina"
                CT.frmStamina.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("Average", "Chart", "Categories Per Game"))

            Case "frmDoubles"
                CT.frmDoubles.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("Round The Board", "Chart", "Games With Bull"))

            Case "frmMelvazo"
                CT.frmMelvazo.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("Melvazo", "Chart", "Double Per Game"))

            Case "frmCricket"
                CT.frmCricket.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("Cricket", "Chart", "MPR Per Game"))

            Case "frm1on1"
                CT.frm1on1.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("1on1", "Chart", "Avg Per Game"))

            Case "frm1on1Remote"
                CT.frm1on1Remote.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("1on1Remote", "Chart", "Avg Per Game"))

            Case "frmCricketL"
                CT.frmCricketL.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("LCricket", "Chart", "MPR Per Game"))

            Case "frm501Me"
                CT.frm501Me.DrawGraph(dtpBeginDate.MinDate, Now, ini.ReadString("501Me", "Chart", "Avg Per Game"))

            Case "frmTargetPractice"
                ' Target practice does not read the ini. It draws with the shared values left by
                ' the last Go dialog, and an MPR chart always passes 0 as the part.
                If blMPRChart Then
                    CT.frmTargetPractice.DrawGraph(dtpBeginDate.MinDate, Now, strChartUnit, intChartNumber, 0)
                Else
                    CT.frmTargetPractice.DrawGraph(dtpBeginDate.MinDate, Now, strChartUnit, intChartNumber, intChartPart)
                End If

        End Select

    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim TmpStart As Date
        Dim TmpEnd As Date

        TmpStart = DateTime.Parse(CStr(dtpBeginDate.Value))
        TmpEnd = DateTime.Parse(CStr(dtpEndDate.Value))
        ' Equal dates are accepted. A begin date after the end date shows a message and nothing is
        ' redrawn.
        If TmpStart <= TmpEnd Then
            Dim strName As String = CT.frmContainer.ActiveMdiChild.Name

            'Here we detect which page is activated and load the appropriate graph
            Select Case strName
                Case "frm301" 'PracTice 301 Form
                    ' Here the span comes from cboSpan as the user left it, not from the ini.
                    CT.frm301.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frm501"
                    CT.frm501.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmStamina"
                    CT.frmStamina.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmDoubles"
                    CT.frmDoubles.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmMelvazo"
                    CT.frmMelvazo.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmCricket"
                    CT.frmCricket.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frm1on1"
                    CT.frm1on1.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frm1on1Remote"
                    CT.frm1on1Remote.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmCricketL"
                    CT.frmCricketL.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frm501Me"
                    CT.frm501Me.DrawGraph(TmpStart, TmpEnd, cboSpan.Text)

                Case "frmTargetPractice"
                    ' The settings dialog opens on every Go. On Cancel the shared values keep
                    ' their earlier contents and the graph is still drawn with them.
                    Dim frmPracticeChartIni As New frmPracticeChartIni
                    If frmPracticeChartIni.ShowDialog(Me) = DialogResult.OK Then
                        blMPRChart = frmPracticeChartIni.chkMPR.Checked
                        ' CInt throws if the selected number text is not numeric.
                        intChartNumber = CInt(frmPracticeChartIni.cboNumbers.Text)
                        intChartPart = ReDivision(frmPracticeChartIni.cboPart.Text)
                        strChartUnit = frmPracticeChartIni.cboSpan.Text
                        ' Copying the span into cboSpan lets Closing save it under the
                        ' TargetPractice section.
                        cboSpan.Text = frmPracticeChartIni.cboSpan.Text
                    End If
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' released here after its values have been read.
                    frmPracticeChartIni.Dispose()

                    If blMPRChart Then
                        CT.frmTargetPractice.DrawGraph(TmpStart, TmpEnd, strChartUnit, intChartNumber, 0)
                    Else
                        CT.frmTargetPractice.DrawGraph(TmpStart, TmpEnd, strChartUnit, intChartNumber, intChartPart)
                    End If

            End Select
        Else
            'BeginDate is bigger than EndDate
            MessageBox.Show("BeginDate must be smaller then EndDate!", "DartPro Information", _
              MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub lblBeginDate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblBeginDate.Paint
        ' Draws a one pixel solid border around the label. The same colour is repeated in all
        ' three label paint handlers, so change them together.
        Dim ControlRectangle As Rectangle = New Rectangle(0, 0, lblBeginDate.Width - 1, lblBeginDate.Height - 1)
        Dim BorderColor As Color = Color.FromArgb(&H7F, &H9D, &HB9)
        ControlPaint.DrawBorder(e.Graphics, ControlRectangle, BorderColor, ButtonBorderStyle.Solid)
    End Sub

    Private Sub lblEndDate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblEndDate.Paint
        Dim ControlRectangle As Rectangle = New Rectangle(0, 0, lblEndDate.Width - 1, lblEndDate.Height - 1)
        Dim BorderColor As Color = Color.FromArgb(&H7F, &H9D, &HB9)
        ControlPaint.DrawBorder(e.Graphics, ControlRectangle, BorderColor, ButtonBorderStyle.Solid)
    End Sub

    Private Sub lblType_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblType.Paint
        Dim ControlRectangle As Rectangle = New Rectangle(0, 0, lblType.Width - 1, lblType.Height - 1)
        Dim BorderColor As Color = Color.FromArgb(&H7F, &H9D, &HB9)
        ControlPaint.DrawBorder(e.Graphics, ControlRectangle, BorderColor, ButtonBorderStyle.Solid)
    End Sub

    Private Sub frmDataAnalysis_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The span is saved only when cboSpan has text, so an empty box does not overwrite the
        ' span saved for that form. Load does not read the TargetPractice key that is written
        ' here.
        If cboSpan.Text <> "" Then
            Dim strName As String = CT.frmContainer.ActiveMdiChild.Name
            Select Case strName
                Case "frm301" 'PracTice 301 Form
                    ini.Write("301", "Chart", cboSpan.Text)

                Case "frm501"
                    ini.Write("501", "Chart", cboSpan.Text)

                Case "frmStamina"
                    ini.Write("Average", "Chart", cboSpan.Text)

                Case "frmDoubles"
                    ini.Write("Round The Board", "Chart", cboSpan.Text)

                Case "frmMelvazo"
                    ini.Write("Melvazo", "Chart", cboSpan.Text)
                Case "frmCricket"
                    ini.Write("Cricket", "Chart", cboSpan.Text)
                Case "frm1on1"
                    ini.Write("1on1", "Chart", cboSpan.Text)
                Case "frm1on1Remote"
                    ini.Write("1on1Remote", "Chart", cboSpan.Text)
                Case "frmCricketL"
                    ini.Write("LCricket", "Chart", cboSpan.Text)
                Case "frm501Me"
                    ini.Write("501Me", "Chart", cboSpan.Text)
                Case "frmTargetPractice"
                    ini.Write("TargetPractice", "Chart", cboSpan.Text)
            End Select
        End If
        ' The geometry is saved on every close and restored the next time Load runs.
        ini.Write("Charts", "StartUpHeight", Me.Height)
        ini.Write("Charts", "StartUpWidth", Me.Width)
        ini.Write("Charts", "StartUpTop", Me.Top)
        ini.Write("Charts", "StartUpLeft", Me.Left)


    End Sub

    ''' <summary>
    ''' Each check box is tied to a fixed series index, so the chart needs at least five series.
    ''' Unchecking sets the colour to White rather than removing the series.
    ''' </summary>
    Private Sub chkS60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkS60.CheckedChanged
        If chkS60.Checked Then
            Chart.Series(0).Color = System.Drawing.Color.Brown
        Else
            Chart.Series(0).Color = System.Drawing.Color.White
        End If
    End Sub

    Private Sub chkG60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkG60.CheckedChanged
        If chkG60.Checked Then
            Chart.Series(1).Color = System.Drawing.Color.FromArgb(CType(89, Byte), CType(126, Byte), CType(182, Byte))
        Else
            Chart.Series(1).Color = System.Drawing.Color.White
        End If
    End Sub

    Private Sub chk100_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk100.CheckedChanged
        If chk100.Checked Then
            Chart.Series(2).Color = System.Drawing.Color.Red
        Else
            Chart.Series(2).Color = System.Drawing.Color.White
        End If
    End Sub

    Private Sub chk140_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk140.CheckedChanged
        If chk140.Checked Then
            Chart.Series(3).Color = System.Drawing.Color.Yellow
        Else
            Chart.Series(3).Color = System.Drawing.Color.White
        End If
    End Sub

    Private Sub chk180_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk180.CheckedChanged
        If chk180.Checked Then
            Chart.Series(4).Color = System.Drawing.Color.LightGreen
        Else
            Chart.Series(4).Color = System.Drawing.Color.White
        End If
    End Sub

    ''' <summary>
    ''' Only the check boxes' visibility changes; the series colours stay as they were last set.
    ''' </summary>
    Public Sub CheckBoxes(ByVal Show As Boolean)
        chkS60.Visible = Show
        chkG60.Visible = Show
        chk100.Visible = Show
        chk140.Visible = Show
        chk180.Visible = Show
    End Sub

    ''' <summary>
    ''' Close raises the Closing event, so leaving through this button still saves the span and
    ''' window geometry.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
