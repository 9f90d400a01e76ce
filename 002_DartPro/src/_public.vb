' Shared module for a darts scoring program. It starts the app by running the container form,
' keeps game and window state in public fields that every form reads and writes, and holds form
' instances in the shared CT registry. It plays announcer sounds through winmm PlaySound for the
' current Roep value, suggests checkout routes for a remaining score, checks whether a visit total
' is possible, and maps counts to 21-wide point bands. It also sorts array rows by numeric or date
' columns, saves and restores ListView column layouts with BinaryFormatter, applies INI scoreboard
' settings to LCD controls, opens links and builds positional OleDb parameters. CT must be filled
' before members that read it, such as Rendering, run.
Option Explicit On 
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Module _public
    ''' <summary>
    ''' Bound to the ANSI entry point, so the file path is marshalled as ANSI text. Referee passes 0
    ''' for both hModule and dwFlags, and with no flags set the call is synchronous: it returns only
    ''' after the sound has finished.
    ''' </summary>
    Public Declare Ansi Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer

    Public Declare Unicode Function GetCurrentThemeName Lib "uxtheme.dll" (ByVal pszThemeFileName As String, ByVal dwMaxNameChars As Integer, ByVal pszColorBuff As String, ByVal cchMaxColorChars As Integer, ByVal pszSizeBuff As String, ByVal cchMaxSizeChars As Integer) As Integer
    ''' <summary>
    ''' True only when the loaded common controls library reports major version 6 or higher and the
    ''' application is themed. Every other path reaches End Get without a Return and yields False,
    ''' the Boolean default.
    ''' </summary>
    Public ReadOnly Property AppIsXPThemed() As Boolean
        Get
            Dim dvi As DLLVERSIONINFO

            dvi = New DLLVERSIONINFO
            ' DllGetVersion requires cbSize to hold the structure size before the call. Here that
            ' is 20 bytes: five 32-bit Integers.
            dvi.cbSize = Marshal.SizeOf(dvi)

            ' The return code is ignored. If the call leaves the structure unfilled,
            ' dwMajorVersion stays 0 and the property gives False.
            DllGetVersion(dvi)

            ' AndAlso skips the IsAppThemed call when the version is below 6. For example, a
            ' library reporting 5.82 returns False without asking about the theme.
            If dvi.dwMajorVersion >= 6 AndAlso IsAppThemed() Then
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns only the major part of the OS version, so 6.0 and 6.1 both give 6.
    ''' </summary>
    Public Function GetOS() As Integer
        Dim OSVersion As Integer

        OSVersion = System.Environment.OSVersion.Version.Major
        Return OSVersion
    End Function

    ''' <summary>
    ''' Both imports have empty bodies; DllImport makes the runtime call the native export of the
    ''' same name. The calling conventions and signatures here are what the marshaller uses.
    ''' </summary>
    <DllImport("uxtheme.dll", CallingConvention:=CallingConvention.Cdecl)> _
    Private Function IsAppThemed() As Boolean
    End Function
    'The name for the dll function must be "DllGetVersion" in the dll itself
    <DllImport("Comctl32.dll", CallingConvention:=CallingConvention.StdCall)> _
    Private Function DllGetVersion(ByRef pdvi As DLLVERSIONINFO) As Integer
    End Function

    ''' <summary>
    ''' Field order must match the native DLLVERSIONINFO layout: size, major, minor, build, then
    ''' platform, each a 32-bit integer.
    ''' </summary>
    Private Structure DLLVERSIONINFO
        Friend cbSize, dwMajorVersion, dwMinorVersion, dwBuildNumber, dwPlatformID As Integer
    End Structure

    Public Const strControle As String = "1et5metc1jf3r53n73tt3rS"

    Public blNoOpenForms As Boolean = True
    Public blOKCancelLocal As Boolean = True
    Public blOKCancelRemote As Boolean = True
    Public blOKCancelMe As Boolean = True
    Public intGetOpenForms As Integer = 0
    ''' <summary>
    ''' The value Referee announces. Callers set Roep and then call Referee; as a Byte it can only
    ''' hold 0 to 255.
    ''' </summary>
    Public Roep As Byte = 1
    ''' <summary>
    ''' Sentinel codes above the 0 to 180 score range. Referee converts each with CByte and tests it
    ''' after the 0 To 180 case, so each must lie between 181 and 255 to reach its own Case.
    ''' </summary>
    Public btOut As Integer = 255
    Public btNewGame As Integer = 254

    ''' <summary>
    ''' Picks one sound from Roep. Values 0 to 180 select a numbered file, btOut selects gameshot
    ''' and btNewGame selects gameon; 181 to 253 match no Case and play nothing. Any exception is
    ''' swallowed, so the caller never learns whether a sound played.
    ''' </summary>
    Public Sub Referee()
        Try
            Select Case Roep
                Case 0 To 180
                    ' ToString("D3") pads to three digits, so Roep 7 gives ".\Media\007.wav" and
                    ' 180 gives ".\Media\180.wav". The relative folder is resolved against the
                    ' current working directory.
                    Dim myfile As String = ".\Media\" & Roep.ToString("D3") & ".wav"
                    ' The Integer result is widened into the Long lRet; nothing here checks it.
                    lRet = PlaySound(myfile, 0, 0)
                ' If btOut were ever set outside 0 to 255, CByte would throw OverflowException.
                ' The Catch below would swallow it and no sound would play.
                Case CByte(btOut)
                    Dim myfile2 As String = ".\Media\gameshot.wav"
                    lRet = PlaySound(myfile2, 0, 0)
                Case CByte(btNewGame)
                    Dim myfile3 As String = ".\Media\gameon.wav"
                    lRet = PlaySound(myfile3, 0, 0)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared flags, all starting False, kept in the module so every form sees the same value.
    ''' </summary>
    Public blfrmContainerWindowstate As Boolean = False
    Public blfrm301 As Boolean = False
    Public blfrm501 As Boolean = False
    Public blfrm1on1 As Boolean = False
    Public blfrmStamina As Boolean = False
    Public blfrmDoubles As Boolean = False
    Public blfrmFinishes As Boolean = False
    Public blfrm1on1Remote As Boolean = False
    Public blfrmCricket As Boolean = False
    Public blfrmCricketL As Boolean = False
    Public blfrm501Me As Boolean = False
    Public blfrmTargetPractice As Boolean = False
    Public blfrmMelvazo As Boolean = False

    ''' <summary>
    ''' Unlike the other flags in this group, blServerClosing and blPublicServer start as True.
    ''' </summary>
    Public blGlobalChange As Boolean = False
    Public blSave As Boolean = False
    Public blDelete As Boolean = False
    Public blServer As Boolean = False
    Public blfrmServer As Boolean = False
    Public blServerClosing As Boolean = True
    Public blfrm1on1Closing As Boolean = False
    Public blKillMe As Boolean = False
    Public blPublicServer As Boolean = True

    Public dblfrmContainerWidth As Double
    Public dblfrmContainerHeight As Double
    Public dblfrmContainerTop As Double
    Public dblfrmContainerLeft As Double

    Public intSetsL As Integer
    Public intSetsR As Integer
    Public strPlayer1L As String
    Public strPlayer2L As String
    Public strPlayer1R As String
    Public strPlayer2R As String
    Public strWhoBeginsSetL As String
    Public strWhoBeginsSetR As String
    Public intCancelTimesL As Integer
    Public intCancelTimesR As Integer
    ''' <summary>
    ''' Receives the last PlaySound result from Referee. It is declared Long although the native
    ''' function returns a 32-bit Integer.
    ''' </summary>
    Public lRet As Long
    Public blPlayer1L As Boolean
    Public blPlayer1R As Boolean
    Public strStatusBarText As String
    Public strActiveForm As String
    Public intDartCount301 As Integer
    Public intDartCount501 As Integer
    Public intTotalThrown1L As Integer
    Public intTotalThrown2L As Integer
    Public intTotalThrown1R As Integer
    Public intTotalThrown2R As Integer
    Public dbl1DartTemp As Double
    Public intScore301 As Integer
    Public intScore501 As Integer
    Public intTotalScore1L As Integer
    Public intTotalScore2L As Integer
    Public intTotalScore1R As Integer
    Public intTotalScore2R As Integer
    Public intWho As Integer
    Public HOST_SERVER As String

    Public myName As String
    Public strVersion As String
    Public strBeginningPlayer As String

    Public intChartNumber As Integer
    Public intChartPart As Integer
    Public strChartUnit As String
    Public strMPRPerc As String
    Public blMPRChart As Boolean
    ''' <summary>
    ''' Typed as Object although it holds a String: the full path of the running assembly, read once
    ''' when the module is first used.
    ''' </summary>
    Public strPath As Object = System.Reflection.Assembly.GetExecutingAssembly.Location
    Public intLegsL As Integer = 0
    Public intLegsR As Integer = 0
    ''' <summary>
    ''' These hold a boxed 0 as Object. Under Option Strict On, callers must convert them
    ''' explicitly, for example with CInt, before doing arithmetic.
    ''' </summary>
    Public intSetsPlayedL As Object = 0
    Public intSetsPlayedR As Object = 0
    Public intnmDarts As Integer = 0
    Public strTeam As String = "Gr0ep 4s Str1ng"
    Public strTeamPass As String = "P4sw00rd 4s Str1ng"
    Public strOpponent As String = "T3g3n5t4nd3r"

    ''' <summary>
    ''' EnableVisualStyles must run before any control is created for themed drawing to apply.
    ''' Application.Run then shows a new frmContainer and blocks until it closes, which ends the
    ''' program.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.DoEvents()
        Application.Run(New frmContainer())
    End Sub

    ''' <summary>
    ''' Shared registry through which any code can reach one instance of each form type. Each
    ''' property only stores or returns its private shared field. A field stays Nothing until
    ''' something assigns it, so readers must allow for Nothing.
    ''' </summary>
    Public Class CT
        Private Shared m_Form1 As frm1on1
        Private Shared m_Form2 As frm301
        Private Shared m_Form3 As frm501
        Private Shared m_Form5 As frmContainer
        Private Shared m_Form6 As frm1on1Remote
        Private Shared m_Form7 As frmPlayerNames
        Private Shared m_Form8 As frmServer
        Private Shared m_Form9 As frmStamina
        Private Shared m_Form10 As frmDoubles
        Private Shared m_Form11 As frmDataAnalysis
        Private Shared m_Form12 As frmAnalysis
        Private Shared m_Form13 As frmCricket
        Private Shared m_Form14 As frmCricketL
        Private Shared m_Form15 As frm501Me
        Private Shared m_Form16 As frmTargetPractice
        Private Shared m_Form17 As frmMelvazo
        Public Shared Property frm1on1() As frm1on1
            Get
                Return m_Form1
            End Get
            Set(ByVal form As frm1on1)
                m_Form1 = form
            End Set
        End Property

        Public Shared Property frm301() As frm301
            Get
                Return m_Form2
            End Get
            Set(ByVal form As frm301)
                m_Form2 = form
            End Set
        End Property
        Public Shared Property frm501() As frm501
            Get
                Return m_Form3
            End Get
            Set(ByVal form As frm501)
                m_Form3 = form
            End Set
        End Property
        Public Shared Property frmContainer() As frmContainer
            Get
                Return m_Form5
            End Get
            Set(ByVal form As frmContainer)
                m_Form5 = form
            End Set
        End Property
        Public Shared Property frm1on1Remote() As frm1on1Remote
            Get
                Return m_Form6
            End Get
            Set(ByVal form As frm1on1Remote)
                m_Form6 = form
            End Set
        End Property
        Public Shared Property frmPlayerNames() As frmPlayerNames
            Get
                Return m_Form7
            End Get
            Set(ByVal form As frmPlayerNames)
                m_Form7 = form
            End Set
        End Property
        Public Shared Property frmServer() As frmServer
            Get
                Return m_Form8
            End Get
            Set(ByVal form As frmServer)
                m_Form8 = form
            End Set
        End Property
        Public Shared Property frmStamina() As frmStamina
            Get
                Return m_Form9
            End Get
            Set(ByVal form As frmStamina)
                m_Form9 = form
            End Set
        End Property
        Public Shared Property frmDoubles() As frmDoubles
            Get
                Return m_Form10
            End Get
            Set(ByVal form As frmDoubles)
                m_Form10 = form
            End Set
        End Property

        Public Shared Property frmDataAnalysis() As frmDataAnalysis
            Get
                Return m_Form11
            End Get
            Set(ByVal form As frmDataAnalysis)
                m_Form11 = form
            End Set
        End Property
        Public Shared Property frmAnalysis() As frmAnalysis
            Get
                Return m_Form12
            End Get
            Set(ByVal form As frmAnalysis)
                m_Form12 = form
            End Set
        End Property
        Public Shared Property frmCricket() As frmCricket
            Get
                Return m_Form13
            End Get
            Set(ByVal form As frmCricket)
                m_Form13 = form
            End Set
        End Property
        Public Shared Property frmCricketL() As frmCricketL
            Get
                Return m_Form14
            End Get
            Set(ByVal form As frmCricketL)
                m_Form14 = form
            End Set
        End Property
        Public Shared Property frm501Me() As frm501Me
            Get
                Return m_Form15
            End Get
            Set(ByVal form As frm501Me)
                m_Form15 = form
            End Set
        End Property
        Public Shared Property frmTargetPractice() As frmTargetPractice
            Get
                Return m_Form16
            End Get
            Set(ByVal form As frmTargetPractice)
                m_Form16 = form
            End Set
        End Property
        Public Shared Property frmMelvazo() As frmMelvazo
            Get
                Return m_Form17
            End Get
            Set(ByVal form As frmMelvazo)
                m_Form17 = form
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Flips the right-side flag, so an even number of calls leaves it where it started;
    ''' ToggleButtonL does the same for the left side.
    ''' </summary>
    Public Sub ToggleButtonR()
        blPlayer1R = Not blPlayer1R
    End Sub
    Public Sub ToggleButtonL()
        blPlayer1L = Not blPlayer1L
    End Sub
    'This sub changes a renderer during runtime 
    Public Sub Rendering(ByVal Scheme As TD.SandBar.Office2003Renderer.Office2003ColorScheme)
        Dim r As TD.SandBar.Office2003Renderer

        ' Needs CT.frmContainer to be assigned already and its SandBarManager1 to use an
        ' Office2003Renderer. An unset form causes a NullReferenceException, and any other
        ' renderer type makes CType throw InvalidCastException.
        r = _
            CType(CT.frmContainer.SandBarManager1.Renderer, _
                TD.SandBar.Office2003Renderer)

        r.ColorScheme = Scheme
    End Sub
    ''' <summary>
    ''' Returns fixed three-dart checkout text for a remaining score, and each route adds up to its
    ''' key: 160 = 60 + 60 + 40 and 135 = 25 + 60 + 50. Above 170 gives "No Finish" and 60 or less
    ''' gives a generic message. A number from 61 to 170 with no Case, such as 169 or 159, leaves
    ''' the Select without Return, so the result is Nothing.
    ''' </summary>
    Public Function PreferredFinish(ByVal LeftOver As Integer) As String
        Select Case LeftOver
            Case Is > 170
                Return "No Finish"
            Case 170
                Return "Triple 20 - Triple 20 - Double 25"
            Case 167
                Return "Triple 20 - Triple 19 - Double 25"
            Case 164
                Return "Triple 20 - Triple 18 - Double 25"
            Case 161
                Return "Triple 20 - Triple 17 - Double 25"
            Case 160
                Return "Triple 20 - Triple 20 - Double 20"
            Case 158
                Return "Triple 20 - Triple 20 - Double 19"
            Case 157
                Return "Triple 20 - Triple 19 - Double 20"
            Case 156
                Return "Triple 20 - Triple 20 - Double 18"
            Case 155
                Return "Triple 20 - Triple 19 - Double 19"
            Case 154
                Return "Triple 20 - Triple 18 - Double 20"
            Case 153
                Return "Triple 20 - Triple 19 - Double 18"
            Case 152
                Return "Triple 20 - Triple 20 - Double 16"
            Case 151
                Return "Triple 20 - Triple 17 - Double 20"
            Case 150
                Return "Triple 20 - Triple 18 - Double 18"
            Case 149
                Return "Triple 20 - Triple 19 - Double 16"
            Case 148
                Return "Triple 20 - Triple 20 - Double 14"
            Case 147
                Return "Triple 20 - Triple 17 - Double 18"
            Case 146
                Return "Triple 20 - Triple 18 - Double 16"
            Case 145
                Return "Triple 20 - Triple 15 - Double 20"
            Case 144
                Return "Triple 20 - Triple 20 - Double 12"
            Case 143
                Return "Triple 20 - Triple 17 - Double 16"
            Case 142
                Return "Triple 20 - Triple 14 - Double 20"
            Case 141
                Return "Triple 20 - Triple 19 - Double 12"
            Case 140
                Return "Triple 20 - Triple 20 - Double 10"
            Case 139
                Return "Triple 20 - Triple 19 - Double 11"
            Case 138
                Return "Triple 20 - Triple 18 - Double 12"
            Case 137
                Return "Triple 20 - Triple 19 - Double 10"
            Case 136
                Return "Triple 20 - Triple 20 - Double 8"
            Case 135
                Return "Single 25 - Triple 20 - Double 25"
            Case 134
                Return "Triple 20 - Triple 14 - Double 16"
            Case 133
                Return "Triple 20 - Triple 19 - Double 8"
            Case 132
                Return "Triple 20 - Triple 12 - Double 18"
            Case 131
                Return "Triple 20 - Triple 13 - Double 16"
            Case 130
                Return "Triple 20 - Triple 18 - Double 8"
            Case 129
                Return "Triple 19 - Triple 12 - Double 18"
            Case 128
                Return "Triple 18 - Triple 14 - Double 16"
            Case 127
                Return "Triple 20 - Triple 17 - Double 8"
            Case 126
                Return "Triple 19 - Triple 19 - Double 6"
            Case 125
                Return "Single 25 - Triple 20 - Double 20"
            Case 124
                Return "Triple 20 - Triple 16 - Double 8"
            Case 123
                Return "Triple 19 - Triple 10 - Double 18"
            Case 122
                Return "Triple 18 - Triple 18 - Double 7"
            Case 121
                Return "Triple 20 - Triple 15 - Double 8"
            Case 120
                Return "Triple 20 - Single 20 - Double 20"
            Case 119
                Return "Single 19 - Triple 20 - Double 20"
            Case 118
                Return "Triple 20 - Single 18 - Double 20"
            Case 117
                Return "Triple 20 - Single 17 - Double 20"
            Case 116
                Return "Triple 20 - Single 20 - Double 18"
            Case 115
                Return "Triple 20 - Single 15 - Double 20"
            Case 114
                Return "Triple 20 - Single 14 - Double 20"
            Case 113
                Return "Triple 20 - Single 13 - Double 20"
            Case 112
                Return "Triple 20 - Single 20 - Double 16"
            Case 111
                Return "Triple 20 - Single 19 - Double 16"
            Case 110
                Return "Triple 20 - Single 18 - Double 16"
            Case 109
                Return "Triple 20 - Single 17 - Double 16"
            Case 108
                Return "Triple 18 - Single 18 - Double 18"
            Case 107
                Return "Triple 20 - Single 15 - Double 16"
            Case 106
                Return "Triple 20 - Single 14 - Double 16"
            Case 105
                Return "Triple 20 - Single 13 - Double 16"
            Case 104
                Return "Triple 18 - Single 18 - Double 16"
            Case 103
                Return "Triple 20 - Single 11 - Double 16"
            Case 102
                Return "Triple 20 - Single 10 - Double 16"
            Case 101
                Return "Triple 20 - Single 9 - Double 16"
            Case 100
                Return "Triple 20 - Double 20"
            Case 99
                Return "Triple 19 - Single 10 - Double 16"
            Case 98
                Return "Triple 20 - Double 19"
            Case 97
                Return "Triple 19 - Double 20"
            Case 96
                Return "Triple 20 - Double 18"
            Case 95
                Return "Triple 19 - Double 19"
            Case 94
                Return "Triple 18 - Double 20"
            Case 93
                Return "Triple 19 - Double 18"
            Case 92
                Return "Triple 20 - Double 16"
            Case 91
                Return "Triple 17 - Double 20"
            Case 90
                Return "Triple 18 - Double 18"
            Case 89
                Return "Triple 19 - Double 16"
            Case 88
                Return "Triple 20 - Double 14"
            Case 87
                Return "Triple 17 - Double 18"
            Case 86
                Return "Triple 18 - Double 16"
            Case 85
                Return "Triple 15 - Double 20"
            Case 84
                Return "Triple 20 - Double 12"
            Case 83
                Return "Triple 17 - Double 16"
            Case 82
                ' Here the bull double comes first: 50 + 32 = 82.
                Return "Double 25 - Double 16"
            Case 81
                Return "Triple 19 - Double 12"
            Case 80
                Return "Triple 20 - Double 10"
            Case 79
                Return "Triple 19 - Double 11"
            Case 78
                Return "Triple 18 - Double 12"
            Case 77
                Return "Triple 19 - Double 10"
            Case 76
                Return "Triple 20 - Double 8"
            Case 75
                Return "Triple 17 - Double 12"
            Case 74
                Return "Triple 14 - Double 16"
            Case 73
                Return "Triple 19 - Double 8"
            Case 72
                Return "Triple 12 - Double 18"
            Case 71
                Return "Triple 13 - Double 16"
            Case 70
                Return "Triple 18 - Double 8"
            Case 69
                Return "Triple 15 - Double 12"
            Case 68
                Return "Triple 20 - Double 4"
            Case 67
                Return "Triple 17 - Double 8"
            Case 66
                Return "Triple 10 - Double 18"
            Case 65
                Return "Triple 15 - Double 10"
            Case 64
                Return "Triple 16 - Double 8"
            Case 63
                Return "Triple 13 - Double 12"
            Case 62
                Return "Triple 10 - Double 16"
            Case 61
                Return "Triple 15 - Double 8"
            Case Is <= 60
                Return "You can figure this out!"
        End Select
    End Function
    ''' <summary>
    ''' Follows the same range rules as PreferredFinish, including Nothing for uncovered numbers,
    ''' but many routes differ. For example, 142 = T20 + D25 + D16 = 60 + 50 + 32, and 130 ends on
    ''' Double 5 instead of Double 8.
    ''' </summary>
    Public Function PressureFinish(ByVal LeftOver As Integer) As String
        Select Case LeftOver
            Case Is > 170
                Return "No Finish"
            Case 170
                Return "Triple 20 - Triple 20 - Double 25"
            Case 167
                Return "Triple 20 - Triple 19 - Double 25"
            Case 164
                Return "Triple 20 - Triple 18 - Double 25"
            Case 161
                Return "Triple 20 - Triple 17 - Double 25"
            Case 160
                Return "Triple 20 - Triple 20 - Double 20"
            Case 158
                Return "Triple 20 - Triple 20 - Double 19"
            Case 157
                Return "Triple 20 - Triple 19 - Double 20"
            Case 156
                Return "Triple 20 - Triple 20 - Double 18"
            Case 155
                Return "Triple 20 - Triple 19 - Double 19"
            Case 154
                Return "Triple 20 - Triple 18 - Double 20"
            Case 153
                Return "Triple 20 - Triple 19 - Double 18"
            Case 152
                Return "Triple 20 - Triple 20 - Double 16"
            Case 151
                Return "Triple 20 - Triple 17 - Double 20"
            Case 150
                Return "Triple 20 - Triple 20 - Double 15"
            Case 149
                Return "Triple 20 - Triple 19 - Double 16"
            Case 148
                Return "Triple 20 - Triple 20 - Double 14"
            Case 147
                Return "Triple 20 - Triple 17 - Double 18"
            Case 146
                Return "Triple 20 - Triple 20 - Double 13"
            Case 145
                Return "Triple 20 - Triple 15 - Double 20"
            Case 144
                Return "Triple 20 - Triple 20 - Double 12"
            Case 143
                Return "Triple 20 - Triple 17 - Double 16"
            Case 142
                Return "Triple 20 - Double 25 - Double 16"
            Case 141
                Return "Triple 20 - Triple 19 - Double 12"
            Case 140
                Return "Triple 20 - Triple 20 - Double 10"
            Case 139
                Return "Triple 20 - Triple 19 - Double 11"
            Case 138
                Return "Triple 20 - Triple 20 - Double 9"
            Case 137
                Return "Triple 20 - Triple 19 - Double 10"
            Case 136
                Return "Triple 20 - Triple 20 - Double 8"
            Case 135
                Return "Single 25 - Triple 20 - Double 25"
            Case 134
                Return "Triple 20 - Triple 14 - Double 16"
            Case 133
                Return "Triple 20 - Triple 19 - Double 8"
            Case 132
                Return "Single 25 - Triple 19 - Double 25"
            Case 131
                Return "Triple 20 - Triple 13 - Double 16"
            Case 130
                Return "Triple 20 - Triple 20 - Double 5"
            Case 129
                Return "Single 19 - Triple 20 - Double 25"
            Case 128
                Return "Single 18 - Triple 20 - Double 25"
            Case 127
                Return "Single 20 - Triple 19 - Double 25"
            Case 126
                Return "Triple 19 - Triple 19 - Double 6"
            Case 125
                Return "Single 25 - Triple 20 - Double 20"
            Case 124
                Return "Single 20 - Triple 18 - Double 25"
            Case 123
                Return "Single 19 - Triple 18 - Double 25"
            Case 122
                Return "Single 18 - Triple 18 - Double 25"
            Case 121
                Return "Single 20 - Triple 17 - Double 25"
            Case 120
                Return "Triple 20 - Single 20 - Double 20"
            Case 119
                Return "Single 19 - Triple 20 - Double 20"
            Case 118
                Return "Triple 20 - Single 18 - Double 20"
            Case 117
                Return "Triple 20 - Single 17 - Double 20"
            Case 116
                Return "Triple 20 - Single 20 - Double 18"
            Case 115
                Return "Triple 20 - Single 15 - Double 20"
            Case 114
                Return "Triple 20 - Single 14 - Double 20"
            Case 113
                Return "Triple 20 - Single 13 - Double 20"
            Case 112
                Return "Triple 20 - Single 20 - Double 16"
            Case 111
                Return "Triple 20 - Single 19 - Double 16"
            Case 110
                Return "Triple 20 - Single 18 - Double 16"
            Case 109
                Return "Triple 20 - Single 17 - Double 16"
            Case 108
                Return "Triple 18 - Single 18 - Double 18"
            Case 107
                Return "Triple 20 - Single 15 - Double 16"
            Case 106
                Return "Triple 20 - Single 14 - Double 16"
            Case 105
                Return "Triple 20 - Single 13 - Double 16"
            Case 104
                Return "Triple 18 - Single 18 - Double 16"
            Case 103
                Return "Triple 20 - Single 11 - Double 16"
            Case 102
                Return "Triple 20 - Single 10 - Double 16"
            Case 101
                Return "Triple 20 - Single 9 - Double 16"
            Case 100
                Return "Triple 20 - Double 20"
            Case 99
                Return "Triple 19 - Single 10 - Double 16"
            Case 98
                Return "Triple 20 - Double 19"
            Case 97
                Return "Triple 19 - Double 20"
            Case 96
                Return "Triple 20 - Double 18"
            Case 95
                ' From 95 down to 81 the routes use two singles and a double; for example, 85 = 25
                ' + 20 + 40 and 90 = 20 + 20 + 50.
                Return "Single 25 - Single 20 - Double 25"
            Case 94
                Return "Single 25 - Single 19 - Double 25"
            Case 93
                Return "Single 25 - Single 18 - Double 25"
            Case 92
                Return "Single 25 - Single 17 - Double 25"
            Case 91
                Return "Single 25 - Single 16 - Double 25"
            Case 90
                Return "Single 20 - Single 20 - Double 25"
            Case 89
                Return "Triple 19 - Double 16"
            Case 88
                Return "Single 20 - Single 18 - Double 25"
            Case 87
                Return "Triple 17 - Double 18"
            Case 86
                Return "Single 18 - Single 18 - Double 25"
            Case 85
                Return "Single 25 - Single 20 - Double 20"
            Case 84
                Return "Single 25 - Single 19 - Double 20"
            Case 83
                Return "Single 25 - Single 18 - Double 20"
            Case 82
                Return "Single 25 - Single 17 - Double 20"
            Case 81
                Return "Single 25 - Single 16 - Double 20"
            Case 80
                Return "Triple 20 - Double 10"
            Case 79
                Return "Triple 19 - Double 11"
            Case 78
                Return "Triple 18 - Double 12"
            Case 77
                Return "Triple 19 - Double 10"
            Case 76
                Return "Triple 20 - Double 8"
            Case 75
                Return "Triple 17 - Double 12"
            Case 74
                Return "Triple 14 - Double 16"
            Case 73
                Return "Triple 19 - Double 8"
            Case 72
                Return "Triple 12 - Double 18"
            Case 71
                Return "Triple 13 - Double 16"
            Case 70
                ' From 70 down to 62 the routes mostly pair a triple with a low double, for
                ' example 66 = T16 + D9 = 48 + 18. Scores 65, 63 and 61 use the single bull
                ' instead.
                Return "Triple 20 - Double 5"
            Case 69
                Return "Triple 19 - Double 6"
            Case 68
                Return "Triple 18 - Double 7"
            Case 67
                Return "Triple 17 - Double 8"
            Case 66
                Return "Triple 16 - Double 9"
            Case 65
                Return "Single 25 - Double 20"
            Case 64
                Return "Triple 14 - Double 11"
            Case 63
                Return "Single 25 - Double 19"
            Case 62
                Return "Triple 12 - Double 13"
            Case 61
                Return "Single 25 - Double 18"
            Case Is <= 60
                Return "You can figure this out!"
        End Select
    End Function
    ''' <summary>
    ''' Maps a count to bands 21 wide, so the result is Items divided by 21 and rounded up, at least
    ''' 1 and at most 21. For example, 21 gives 1, 22 gives 2, 43 gives 3 and 420 gives 20. Anything
    ''' above 420 gives 21, and zero or negative input falls to Case Else and gives 1.
    ''' </summary>
    Public Function CalculatePoints(ByVal Items As Integer) As Integer
        Select Case Items
            ' Cases are tested from the top down, so each "Is >" only sees values the earlier
            ' cases let through. Reordering them would break the banding.
            Case Is > 420
                Return 21
            Case Is > 399
                Return 20
            Case Is > 378
                Return 19
            Case Is > 357
                Return 18
            Case Is > 336
                Return 17
            Case Is > 315
                Return 16
            Case Is > 294
                Return 15
            Case Is > 273
                Return 14
            Case Is > 252
                Return 13
            Case Is > 231
                Return 12
            Case Is > 210
                Return 11
            Case Is > 189
                Return 10
            Case Is > 168
                Return 9
            Case Is > 147
                Return 8
            Case Is > 126
                Return 7
            Case Is > 105
                Return 6
            Case Is > 84
                Return 5
            Case Is > 63
                Return 4
            Case Is > 42
                Return 3
            Case Is > 21
                Return 2
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' Decides whether a visit total Score is accepted against the remaining ScoreLeft; which
    ''' branch applies depends on ScoreLeft. A negative ScoreLeft matches no Case, and the function
    ''' ends without Return, giving False.
    ''' </summary>
    Public Function IsValidScore(ByVal Score As Integer, ByVal ScoreLeft As Integer) As Boolean
        Select Case ScoreLeft
            ' With 170 or less remaining, a visit equal to ScoreLeft is a finish and is checked
            ' against the finishing totals refused below. Any other visit is checked only against
            ' the totals three darts cannot make. For example, ScoreLeft 100 with Score 100 gives
            ' True, while ScoreLeft 169 with Score 169 gives False.
            Case 0 To 170
                If Score = ScoreLeft Then
                    Select Case Score
                        Case 159
                            Return False
                        Case 162
                            Return False
                        Case 163
                            Return False
                        Case 165
                            Return False
                        Case 166
                            Return False
                        Case 168
                            Return False
                        Case 169
                            Return False
                        Case Else
                            Return True
                    End Select
                Else
                    Select Case Score
                        Case 163
                            Return False
                        Case 166
                            Return False
                        Case 169
                            Return False
                        Case 172
                            Return False
                        Case 173
                            Return False
                        Case 175
                            Return False
                        Case 176
                            Return False
                        Case 178
                            Return False
                        Case 179
                            Return False
                        Case Else
                            Return True
                    End Select
                End If
            ' Above 170 the code accepts no finish, so 171, 174, 177 and 180 are refused only when
            ' they equal ScoreLeft, and any total above 180 is refused. For example, ScoreLeft 180
            ' with Score 180 gives False, and ScoreLeft 300 with Score 180 gives True.
            Case Is > 170
                Select Case Score
                    Case 163
                        Return False
                    Case 166
                        Return False
                    Case 169
                        Return False
                    Case 172
                        Return False
                    Case 173
                        Return False
                    Case 175
                        Return False
                    Case 176
                        Return False
                    Case 178
                        Return False
                    Case 179
                        Return False
                    Case 171, 174, 177, 180
                        If Score = ScoreLeft Then
                            Return False
                        Else
                            Return True
                        End If
                    Case Is > 180
                        Return False
                    Case Else
                        Return True
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Walks the control tree depth first and sets FlatStyle.System on button controls so the OS
    ''' draws them. The test compares the direct BaseType with ButtonBase, so it matches types
    ''' derived straight from it, such as Button, CheckBox and RadioButton, but not a class derived
    ''' from Button.
    ''' </summary>
    Public Sub RecursivelyFormatForWinXP(ByVal control As Windows.Forms.Control)
        Dim childControl As Windows.Forms.Control
        Dim intCount As Integer

        For intCount = 0 To control.Controls.Count - 1
            'with each control in the collection
            'if it is a button, then set it as flat
            If control.Controls(intCount).GetType.BaseType Is GetType(System.Windows.Forms.ButtonBase) Then
                ' The cast succeeds because the test above established that the type derives from
                ' ButtonBase.
                CType(control.Controls.Item(intCount), ButtonBase).FlatStyle = FlatStyle.System
            End If
            'if the control has child controls, call this function (recursion!)
            If control.Controls.Count > 0 Then
                childControl = control.Controls.Item(intCount)
                RecursivelyFormatForWinXP(childControl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares two arrays by the element at ix, parsed as a number, so "9" sorts before "10",
    ''' unlike text order. The Var argument picks Integer (1) or Double (2) parsing.
    ''' </summary>
    Public Class ArrayComparer
        Implements IComparer

        ''' <summary>
        ''' Index of the compared element; it must be in range for every array being sorted, or
        ''' GetValue throws.
        ''' </summary>
        Private ix As Integer
        Private intVar As Integer
        ''' <summary>
        ''' Starts as None, which makes Compare return 0 for every pair. Order must therefore be set
        ''' to Ascending or Descending before a sort reorders anything.
        ''' </summary>
        Friend OrderOfSort As SortOrder

        Sub New( _
                ByVal SortFieldIndex As Integer, _
                ByVal Var As Integer)

            ix = SortFieldIndex
            intVar = Var
            OrderOfSort = SortOrder.None

        End Sub

        ''' <summary>
        ''' Parses both elements with the rule chosen by intVar and compares the numbers. It then
        ''' keeps or negates the result according to OrderOfSort; an intVar other than 1 or 2 leaves
        ''' returnVal at 0.
        ''' </summary>
        Public Function Compare( _
                ByVal x As Object, _
                ByVal y As Object) _
                    As Integer Implements IComparer.Compare

            '  Compare the specified array index columns of 
            '  two specified ListViewItems.
            Dim returnVal As Integer = 0

            Dim compareResult As New CaseInsensitiveComparer()
            Dim a, b As Integer
            Dim c, d As Double

            Select Case intVar
                Case 1
                    ' Each element is converted to String and then parsed. Non-numeric text, such
                    ' as an empty string, throws FormatException, and the sort fails.
                    a = _
                            Integer.Parse(CType(CType(x, Array).GetValue(ix), String))
                    b = _
                            Integer.Parse(CType(CType(y, Array).GetValue(ix), String))
                    ' For boxed numbers, CaseInsensitiveComparer falls back to ordinary comparison
                    ' and returns a negative, zero or positive value.
                    returnVal = compareResult.Compare(a, b)

                Case 2
                    ' Double.Parse uses the current culture, so the stored decimal separator must
                    ' match the machine settings: "1,5" and "1.5" read differently.
                    c = _
                            Double.Parse(CType(CType(x, Array).GetValue(ix), String))
                    d = _
                            Double.Parse(CType(CType(y, Array).GetValue(ix), String))
                    returnVal = compareResult.Compare(c, d)

            End Select

            If OrderOfSort = SortOrder.Ascending Then
                Return returnVal
            ElseIf OrderOfSort = SortOrder.Descending Then
                ' Negating reverses the direction. For example, 3 against 7 gives -1 when
                ' ascending and 1 when descending.
                Return (-returnVal)
            Else
                Return 0
            End If
        End Function
        Public Property Order() As SortOrder
            Get
                Return OrderOfSort
            End Get
            Set(ByVal Value As SortOrder)
                OrderOfSort = Value
            End Set
        End Property


    End Class
    ''' <summary>
    ''' Follows the same pattern as ArrayComparer, but converts the element at ix to DateTime and
    ''' compares chronologically. Order again starts as None, which reports every pair equal until
    ''' it is set.
    ''' </summary>
    Public Class DateComparer
        Implements IComparer

        Private ix As Integer
        Friend OrderOfSort As SortOrder

        Sub New(ByVal SortFieldIndex As Integer)
            ix = SortFieldIndex
            OrderOfSort = SortOrder.None
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            '  Compare the specified array index columns of 
            '  two specified ListViewItems.
            Dim compareResult As New CaseInsensitiveComparer()
            Dim date1 As DateTime
            Dim date2 As DateTime

            ' An element that cannot be converted to DateTime throws InvalidCastException, and the
            ' sort fails.
            date1 = CType(CType(x, Array).GetValue(ix), DateTime)
            date2 = CType(CType(y, Array).GetValue(ix), DateTime)

            Dim returnVal As Integer = compareResult.Compare(date1, date2)

            If OrderOfSort = SortOrder.Ascending Then
                Return returnVal
            ElseIf OrderOfSort = SortOrder.Descending Then
                Return -returnVal
            Else
                Return 0
            End If
        End Function
        Public Property Order() As SortOrder
            Get
                Return OrderOfSort
            End Get
            Set(ByVal Value As SortOrder)
                OrderOfSort = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' FileMode.Create replaces any existing file, and FileShare.None blocks other opens while
    ''' writing. The ListViewSettings is built before the Try, so a failure in its constructor still
    ''' reaches the caller. Errors from opening, serializing or closing are swallowed by the empty
    ''' Catch.
    ''' </summary>
    Public Sub SaveColumnData(ByVal MyListView As ListView, ByVal MyFile As String)
        '*****************************************************************
        '  store all of the column info for a listview in a file
        '*****************************************************************

        '  create an instance of the ListViewSettings class and 
        '   pass in a reference to the listview
        Dim MySettings As New ListViewSettings(MyListView)

        Try
            '  create a BinaryFormatter object and use it to write 
            '   the object to a file
            Dim bf As New BinaryFormatter
            Dim fs As New FileStream(MyFile, FileMode.Create, _
                   FileAccess.Write, FileShare.None)

            ' The inner Finally closes the stream even when Serialize throws, so the file handle
            ' is released before the outer Catch discards the error.
            Try
                bf.Serialize(fs, MySettings)
            Finally
                fs.Close()
            End Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Reads back what SaveColumnData wrote. A missing file, a file that is not a serialized
    ''' ListViewSettings, or a failure while applying it is swallowed, and the ListView keeps its
    ''' current layout.
    ''' </summary>
    Public Sub RestoreColumnData(ByVal MyListView As ListView, ByVal MyFile As String)
        '*****************************************************************
        '  retrieve column info from a file and apply it to the listview
        '*****************************************************************

        Dim MySettings As ListViewSettings = Nothing

        Try
            '  create an instance of BinaryFormatter to read 
            '   back the ListViewSettings object
            Dim bf As New BinaryFormatter
            ' FileMode.Open throws if the file does not exist. FileShare.Read lets other readers
            ' open the file at the same time but not writers.
            Dim fs As New FileStream(MyFile, FileMode.Open, _
                FileAccess.Read, FileShare.Read)

            ' The stream is closed in Finally before RestoreFormat runs, so the file is released
            ' even if applying the layout fails.
            Try
                MySettings = CType(bf.Deserialize(fs), ListViewSettings)
            Finally
                fs.Close()
            End Try

            '  tell the ListViewSettings object to restore
            '   the listview's format
            MySettings.RestoreFormat(MyListView)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Turns a part label into a code from 0 to 4, the reverse of Envision. Matching is exact and
    ''' case-sensitive, and a label matching no Case ends without Return, giving the Integer default
    ''' 0.
    ''' </summary>
    Public Function ReDivision(ByVal Part As String) As Integer
        Select Case Part
            Case "Small Number"
                Return 0
            Case "Big Number"
                Return 1
            Case "Whole Number"
                Return 2
            Case "Triple"
                Return 3
            Case "Double"
                Return 4
        End Select
    End Function
    ''' <summary>
    ''' Turns a code from 0 to 4 back into its label, so Envision(ReDivision("Triple")) gives
    ''' "Triple". Any other number returns Nothing.
    ''' </summary>
    Public Function Envision(ByVal Part As Integer) As String
        Select Case Part
            Case 0
                Return "Small Number"
            Case 1
                Return "Big Number"
            Case 2
                Return "Whole Number"
            Case 3
                Return "Triple"
            Case 4
                Return "Double"
        End Select
    End Function

    ''' <summary>
    ''' Applies the scoreboard look that frmScoreBoardSettings saves to the given LCDs; the games
    ''' written after the first ones share it.
    ''' </summary>
    Public Sub ApplyScoreboardLook(ByVal ini As Org.Mentalis.Files.IniReader, ByVal ParamArray boards() As GarnoLio.LCD)
        ' With no boards passed the loop does nothing. Each board rereads the same six keys, so
        ' every board passed in gets the same settings.
        For Each board As GarnoLio.LCD In boards
            ' Stored integers are cast to the LCD enums without a range check. The third argument
            ' of each read is the default handed to the reader: Look 1, BGColor 0, CustomColor
            ' False and font color 44, 66, 100.
            board.Look = CType(ini.ReadInteger("DartPro General Settings", "Look", 1), GarnoLio.LCD.Mode)
            board.BackGroundFill = CType(ini.ReadInteger("DartPro General Settings", "BGColor", 0), GarnoLio.LCD.LCDBackColor)
            board.CustomColor = ini.ReadBoolean("DartPro General Settings", "LCDCustomColor", False)
            board.FontRed = ini.ReadInteger("DartPro General Settings", "LCDRed", 44)
            board.FontGreen = ini.ReadInteger("DartPro General Settings", "LCDGreen", 66)
            board.FontBlue = ini.ReadInteger("DartPro General Settings", "LCDBlue", 100)
        Next
    End Sub

    ''' <summary>
    ''' Opens a web or mail link with the shell; where the shell opens no links (Mono since 6.6),
    ''' with the desktop's opener, xdg-open.
    ''' </summary>
    Public Sub OpenLink(ByVal Target As String)
        ' Only a Win32Exception from the first start triggers the xdg-open retry. Other exception
        ' types, and any failure of the retry, reach the caller.
        Try
            Process.Start(Target)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", Target)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a positional (?) parameter with its value to a command of the new games.
    ''' </summary>
    Public Sub AddParameter(ByVal cmd As System.Data.OleDb.OleDbCommand, ByVal Name As String, ByVal Type As System.Data.OleDb.OleDbType, ByVal Value As Object)
        ' The constructor takes name, type, size 0 and source column, so Name also serves as the
        ' source column. OleDb binds parameters to "?" markers by position, not by name, so calls
        ' must follow the order of the markers in the command text.
        Dim prm As New System.Data.OleDb.OleDbParameter(Name, Type, 0, Name)
        prm.Value = Value
        cmd.Parameters.Add(prm)
    End Sub
End Module
