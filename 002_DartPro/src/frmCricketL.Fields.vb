' Holds the form's state: two sets of counters (suffixes 1 and 2) for throws, hits and marks,
' overall and per leg, plus best leg, leg counts and game flags. It also keeps a settings reader
' for DartPro.ini in the assembly's folder, and the constructor builds the controls before
' restoring settings.
Partial Public Class frmCricketL
    Inherits System.Windows.Forms.Form

    Friend strAppPath As String = System.IO.Path.GetDirectoryName(Me.GetType().Assembly.Location)
    ''' <summary>
    ''' Field initializers run in declaration order, so strAppPath must stay above this line or the
    ''' path would be built from Nothing.
    ''' </summary>
    Friend ini As New Org.Mentalis.Files.IniReader(Me.strAppPath & "\DartPro.ini")
    ''' <summary>
    ''' Read once when the form is created, so later culture changes are not picked up.
    ''' </summary>
    Dim strDateFormat As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern.ToString

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        RestoreUserSettings()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are only released on explicit disposal; the base call always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Friend intThrows1 As Integer = 0
    Friend intThrows2 As Integer = 0
    Friend intTotalHit1 As Integer = 0
    Friend intTotalHit2 As Integer = 0
    Friend dblMarks1 As Double = 0
    Friend dblMarks2 As Double = 0
    Friend intThrowsPerLeg1 As Integer = 0
    Friend intThrowsPerLeg2 As Integer = 0
    Friend intHitPerLeg1 As Integer = 0
    Friend intHitPerLeg2 As Integer = 0
    Friend dblMarksPerLeg1 As Double = 0
    Friend dblMarksPerLeg2 As Double = 0
    Friend dblBestLeg1 As Double = 0
    Friend dblBestLeg2 As Double = 0
    Friend intExtraPoints As Integer = 0
    Friend intHitPerRound As Integer = 0
    ''' <summary>
    ''' Declared with upper bound 9, giving ten slots indexed 0 to 9.
    ''' </summary>
    Friend aHits(9) As Integer
    Friend blSpeler1 As Boolean = True
    Friend intLegs As Integer = 0
    Friend intLegsPlayed As Integer = 0
    Friend intCancelTimes As Integer = 0
    Friend blGameInProgress As Boolean = False

    ''' <summary>
    ''' Untyped ArrayList, so items come back as Object.
    ''' </summary>
    Friend lstItems As New ArrayList
End Class
