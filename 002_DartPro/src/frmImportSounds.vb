' Replaces the program's Media sound files with a folder of .wav files chosen by the user, and can
' refill Media from a Restore folder. Import checks the folder first and does nothing unless at
' least one .wav has a numeric name. It then optionally moves the current Media files into
' Media\Back-up, and copies every .wav across, renaming numeric ones to three-digit names. All
' handlers build their paths from strAppPath and report progress through lbl and pb. Browse fills
' txtPath, whose TextChanged handler enables Import only while the text is non-empty.
Imports System.IO

Partial Public Class frmImportSounds
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Set from Application.StartupPath when the form is created; each folder below is reached by
    ''' appending a backslash-prefixed name to it.
    ''' </summary>
    Public strAppPath As String = Application.StartupPath

    ''' <summary>
    ''' The help text describes the naming rules that btnImport_Click applies: three-digit score
    ''' files and lowercase game-call files.
    ''' </summary>
    Private Sub frmImportSounds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "You can import your own set of sounds for DartPro to play when you enter a score or win a leg or match.The supported filetype is .wav. There's no support for .mp3 (yet)." & vbCrLf & _
            "The naming convention is as follows: For scores use 001.wav, 002.wav, 003.wav ... 180.wav. If you have files named 1.wav, 2.wav, 3.wav etc. DartPro will rename them for you. " & vbCrLf & _
            "There are 2 Game calls: gameshot.wav and gameon.wav. Make sure yours are named the same way or DartPro won't recognize them." & vbCrLf & _
            "If you want to make a Backup of your current set of sounds make sure the checkbox remains checked. If you don't like your new set of sounds and want the original set back, you can at all times by hitting the Restore button."
    End Sub

    ''' <summary>
    ''' Validation and counting come before any change to Media, so a bad path or a folder without
    ''' numeric names leaves the current sounds untouched.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim strNewSetPath As String = txtPath.Text
        Dim di As DirectoryInfo = New DirectoryInfo(strNewSetPath)
        Dim numEmpty, i, iPBCurrent, iPBMax As Integer
        Dim di2 As DirectoryInfo
        Dim Cntr As Integer = 0
        Dim NumericValue As Integer = 0

        If di.Exists = False Then
            MessageBox.Show("The path to your files is not valid. Please enter a valid path", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Count files with valid numbered names in the new filelist
        For Each f As FileInfo In di.GetFiles
            ' The extension check ignores case, so 001.WAV is counted and copied like 001.wav.
            If String.Equals(f.Extension, ".wav", StringComparison.OrdinalIgnoreCase) Then
                ' For 7.wav this gives "7"; a name such as "-5" also parses but yields a negative
                ' value, so it is treated as non-numeric.
                Dim NumberPart As String = System.IO.Path.GetFileNameWithoutExtension(f.FullName)
                'Check for numeric name
                NumericValue = -1
                ' The -1 preset matters because the exception is swallowed; a failed parse, such
                ' as "gameshot", leaves the value negative and skips the counter.
                Try
                    NumericValue = Integer.Parse(NumberPart)
                Catch ex As Exception
                End Try
                'Do we find a numeric value?
                If NumericValue >= 0 Then
                    '  'Get valid numbered name
                    Cntr = Cntr + 1
                Else
                    numEmpty = numEmpty + 1
                End If
            End If
        Next

        'Any files to process?
        If Cntr = 0 Then
            ' Reached when no .wav name parses to zero or more, so a folder holding only
            ' gameshot.wav and gameon.wav is rejected.
            MessageBox.Show("No valid soundfiles found in this directory." & vbCrLf & "Make sure your files are named 001.wav, 002.wav...etc.", "DartPro Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' With the box unchecked, nothing is deleted from Media; new files overwrite same-named
        ' ones and any others stay in place.
        If chkBackup.Checked Then
            Dim di1 As DirectoryInfo = New DirectoryInfo(strAppPath & "\Media")
            'Get current number of files
            iPBMax = di1.GetFiles.GetLength(0)
            ' iPBMax holds the Media file count, so the bar reaches 100 on the last moved file.
            iPBCurrent = 0
            lbl.Text = "Backing up Files"
            pb.Visible = True
            pb.Value = 0

            'Check if backup directory exists
            di2 = New DirectoryInfo(strAppPath & "\Media\Back-up")
            If Not di2.Exists Then
                di2.Create()
            End If

            'Now do the backup
            For Each f As FileInfo In di1.GetFiles
                ' Overwrite is allowed, so an earlier backup of the same name is replaced. The
                ' copy happens before the delete so the file exists in Back-up before leaving
                ' Media.
                f.CopyTo(strAppPath & "\Media\Back-up\" & f.Name, True)
                'Delete file to have directory to put new soundfiles
                f.Delete()
                iPBCurrent = iPBCurrent + 1
                ' The Double result is converted to Integer on assignment, so with three files the
                ' bar shows 33, 67 and 100.
                pb.Value = (CDbl(iPBCurrent) / CDbl(iPBMax)) * 100
            Next
        End If

        lbl.Text = "Copying new Files"
        pb.Value = 0

        Dim di3 As DirectoryInfo = New DirectoryInfo(strNewSetPath)
        'count wav files
        Dim totalFiles As Integer = 0
        ' Counts every .wav, numeric or not, because both branches of the copy loop advance the
        ' bar; 180 scores plus the two game calls give 182.
        For Each f As FileInfo In di3.GetFiles
            If String.Equals(f.Extension, ".wav", StringComparison.OrdinalIgnoreCase) Then
                totalFiles = totalFiles + 1
            End If
        Next
        Dim currentFile As Integer = 0

        'Now copy the new set of files to Media dir
        'Get valid numbered name
        Dim ValidNumberedName As String
        Dim NumericValue2 As Integer

        'Copy files
        For Each f As FileInfo In di3.GetFiles
            If String.Equals(f.Extension, ".wav", StringComparison.OrdinalIgnoreCase) Then
                'extract numeric part
                ValidNumberedName = System.IO.Path.GetFileNameWithoutExtension(f.FullName)
                'Check for numeric name
                NumericValue2 = -1
                Try
                    ' The parsed number is reformatted with "D3", so 7.wav and 007.wav both become
                    ' 007.wav, and 180 stays 180.wav.
                    NumericValue2 = Integer.Parse(ValidNumberedName)
                Catch ex As Exception
                    NumericValue2 = -1
                End Try
                'Do we find a numeric value?
                If NumericValue2 >= 0 Then
                    'Add leading zeros
                    f.CopyTo(strAppPath & "\Media\" & NumericValue2.ToString("D3") & ".wav", True)
                    currentFile += 1
                    pb.Value = (CDbl(currentFile) / CDbl(totalFiles)) * 100
                Else
                    ' Non-numeric names keep their text but are lowercased, so GameShot.WAV
                    ' arrives as gameshot.wav, the spelling the help text requires.
                    f.CopyTo(strAppPath & "\Media\" & f.Name.ToLower, True)
                    currentFile += 1
                    pb.Value = (CDbl(currentFile) / CDbl(totalFiles)) * 100
                End If
                NumericValue2 = -1
            End If
        Next

        ' Resets and hides the bar only after every file has been copied.
        pb.Value = 0
        pb.Visible = False
        lbl.Text = "Done importing new sounds!"
    End Sub

    ''' <summary>
    ''' The chosen folder goes into txtPath, which raises TextChanged and so enables the Import
    ''' button.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim Dialog As FolderBrowserDialog = New FolderBrowserDialog
        Dialog.ShowNewFolderButton = False
        Dialog.Description = "Browse to your set of sound files"
        Dialog.RootFolder = Environment.SpecialFolder.Desktop
        If Dialog.ShowDialog = DialogResult.OK Then
            txtPath.Text = Dialog.SelectedPath
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Media is emptied before copying, and files come from the Restore folder, not from
    ''' Media\Back-up.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Dim di4 As DirectoryInfo = New DirectoryInfo(strAppPath & "\Media")

        For Each f As FileInfo In di4.GetFiles
            f.Delete()
        Next

        lbl.Text = "Restoring old Files"
        pb.Value = 0
        pb.Visible = True

        Dim di3 As DirectoryInfo = New DirectoryInfo(strAppPath & "\Restore")
        ' The bar uses a fixed denominator of 27 instead of a file count, so the ninth restored
        ' file shows 33.
        Dim iPBMax As Integer = 27
        Dim iPBCurrent As Integer = 0

        'Now do the restore
        For Each f As FileInfo In di3.GetFiles
            f.CopyTo(strAppPath & "\Media\" & f.Name, True)
            iPBCurrent = iPBCurrent + 1
            pb.Value = (CDbl(iPBCurrent) / CDbl(iPBMax)) * 100
        Next
        pb.Value = 0
        pb.Visible = False
        lbl.Text = "Done restoring old soundset!"

    End Sub

    Private Sub txtPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPath.TextChanged
        btnImport.Enabled = (txtPath.Text.Length > 0)
    End Sub

    ''' <summary>
    ''' Draws a one-pixel solid frame over the label's bounds, reduced by one pixel in width and
    ''' height.
    ''' </summary>
    Private Sub Label1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label1.Paint
        Dim rectBorder As Rectangle = New Rectangle(0, 0, Label1.Width - 1, Label1.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rectBorder, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

    ''' <summary>
    ''' Uses the same colour and rectangle rule as Label1_Paint, so both labels get matching frames.
    ''' </summary>
    Private Sub lblRestore_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblRestore.Paint
        Dim rectBorder As Rectangle = New Rectangle(0, 0, lblRestore.Width - 1, lblRestore.Height - 1)
        ControlPaint.DrawBorder(e.Graphics, rectBorder, Color.FromArgb(127, 157, 185), ButtonBorderStyle.Solid)
    End Sub

End Class
