' Stand-in for the SoftwareFX ChartFX Lite chart control (SoftwareFX.ChartFX.Lite), which can't
' be had here. Only the members DartPro calls: the data is written between OpenData and CloseData
' as Value(series, point) and Legend(point), and ZedGraph draws it as lines or bars per Gallery,
' with the titles, axis titles, series legends and point labels the callers set.
Imports ZedGraph

Namespace SoftwareFX.ChartFX.Lite

    Public Enum COD
        Values = 1
    End Enum

    Public Enum ClearDataFlag
        ' Values and legends only; titles, gallery and series colours stay.
        Series = 1
        ' Values, point legends and series legends.
        AllData = &H4000000
    End Enum

    Public Enum Gallery
        Lines = 1
        Bar = 2
    End Enum

    ''' <summary>A chart of one or more series drawn over a text X axis, one label per point.</summary>
    Public Class Chart
        Inherits UserControl

        Private ReadOnly m_Graph As New ZedGraphControl
        Private ReadOnly m_ToolStrip As New ToolStrip
        Private ReadOnly m_Values As New List(Of List(Of Double))
        Private ReadOnly m_Legends As New List(Of String)
        Private ReadOnly m_SerLegs As New List(Of String)
        Private ReadOnly m_Series As New List(Of ChartSeries)
        Private ReadOnly m_Titles As New List(Of ChartTitle)
        Private m_SeriesCount As Integer = 1
        Private m_Open As Boolean
        Private m_Gallery As Gallery = Gallery.Lines
        Private m_Chart3D As Boolean
        Private m_PointLabels As Boolean
        Private m_PointLabelColor As Color = Color.Black
        Private m_SerLegBox As Boolean
        Private m_Border As Boolean = True
        Private m_BorderColor As Color = Color.Black
        Private ReadOnly m_AxisX As ChartAxis
        Private ReadOnly m_AxisY As ChartAxis

        Public Sub New()
            m_AxisX = New ChartAxis(Me)
            m_AxisY = New ChartAxis(Me)
            m_Graph.Dock = DockStyle.Fill
            m_ToolStrip.Dock = DockStyle.Top
            m_ToolStrip.GripStyle = ToolStripGripStyle.Hidden
            m_ToolStrip.Visible = False
            m_ToolStrip.Items.Add("Lines", Nothing, Sub(s, e) Me.Gallery = Gallery.Lines)
            m_ToolStrip.Items.Add("Bars", Nothing, Sub(s, e) Me.Gallery = Gallery.Bar)
            m_ToolStrip.Items.Add("3D", Nothing, Sub(s, e) Me.Chart3D = Not Me.Chart3D)
            m_ToolStrip.Items.Add("Labels", Nothing, Sub(s, e) Me.PointLabels = Not Me.PointLabels)
            m_ToolStrip.Items.Add("Save Image", Nothing, Sub(s, e) m_Graph.SaveAs())
            Controls.Add(m_Graph)
            Controls.Add(m_ToolStrip)
            Redraw()
        End Sub

        ''' <summary>
        ''' This stub ignores the type and nPoints arguments and sets no size up front, unlike
        ''' ChartFX, where OpenData sets the number of points from nPoints.
        ''' </summary>
        Public Sub OpenData(ByVal type As COD, ByVal nSeries As Integer, ByVal nPoints As Integer)
            ' The callers pass 0 points: the points grow as Value and Legend write them.
            m_Open = True
            m_SeriesCount = nSeries
        End Sub

        Public Sub CloseData(ByVal type As COD)
            m_Open = False
            Redraw()
        End Sub

        Public Sub ClearData(ByVal flag As ClearDataFlag)
            m_Values.Clear()
            m_Legends.Clear()
            If flag = ClearDataFlag.AllData Then m_SerLegs.Clear()
            Redraw()
        End Sub

        ''' <summary>Writing a point past the end grows the series (and the chart) to it.</summary>
        Public Property Value(ByVal series As Integer, ByVal point As Integer) As Double
            Get
                If series < m_Values.Count AndAlso point < m_Values(series).Count Then Return m_Values(series)(point)
                Return 0
            End Get
            Set(ByVal value As Double)
                Do While m_Values.Count <= series
                    m_Values.Add(New List(Of Double))
                Loop
                Dim list As List(Of Double) = m_Values(series)
                Do While list.Count <= point
                    list.Add(PointPairBase.Missing)
                Loop
                list(point) = value
                Changed()
            End Set
        End Property

        ''' <summary>The X axis label of a point.</summary>
        Public Property Legend(ByVal point As Integer) As String
            Get
                If point < m_Legends.Count Then Return m_Legends(point)
                Return ""
            End Get
            Set(ByVal value As String)
                Do While m_Legends.Count <= point
                    m_Legends.Add("")
                Loop
                m_Legends(point) = value
                Changed()
            End Set
        End Property

        ''' <summary>The name of a series, shown in the legend box when SerLegBox is set.</summary>
        Public Property SerLeg(ByVal series As Integer) As String
            Get
                If series < m_SerLegs.Count Then Return m_SerLegs(series)
                Return ""
            End Get
            Set(ByVal value As String)
                Do While m_SerLegs.Count <= series
                    m_SerLegs.Add("")
                Loop
                m_SerLegs(series) = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Series(ByVal index As Integer) As ChartSeries
            Get
                Do While m_Series.Count <= index
                    m_Series.Add(New ChartSeries(Me, DefaultColor(m_Series.Count)))
                Loop
                Return m_Series(index)
            End Get
        End Property

        Public ReadOnly Property Title(ByVal index As Integer) As ChartTitle
            Get
                Do While m_Titles.Count <= index
                    m_Titles.Add(New ChartTitle(Me))
                Loop
                Return m_Titles(index)
            End Get
        End Property

        Public ReadOnly Property AxisX() As ChartAxis
            Get
                Return m_AxisX
            End Get
        End Property

        Public ReadOnly Property AxisY() As ChartAxis
            Get
                Return m_AxisY
            End Get
        End Property

        Public Property Gallery() As Gallery
            Get
                Return m_Gallery
            End Get
            Set(ByVal value As Gallery)
                m_Gallery = value
                Changed()
            End Set
        End Property

        ''' <summary>
        ''' In this stub 3D only widens the lines and gives the bars a gradient fill, while ChartFX
        ''' draws the chart itself in three dimensions.
        ''' </summary>
        Public Property Chart3D() As Boolean
            Get
                Return m_Chart3D
            End Get
            Set(ByVal value As Boolean)
                m_Chart3D = value
                Changed()
            End Set
        End Property

        Public Property PointLabels() As Boolean
            Get
                Return m_PointLabels
            End Get
            Set(ByVal value As Boolean)
                m_PointLabels = value
                Changed()
            End Set
        End Property

        Public Property PointLabelColor() As Color
            Get
                Return m_PointLabelColor
            End Get
            Set(ByVal value As Color)
                m_PointLabelColor = value
                Changed()
            End Set
        End Property

        Public Property SerLegBox() As Boolean
            Get
                Return m_SerLegBox
            End Get
            Set(ByVal value As Boolean)
                m_SerLegBox = value
                Changed()
            End Set
        End Property

        Public Property ToolBar() As Boolean
            Get
                Return m_ToolStrip.Visible
            End Get
            Set(ByVal value As Boolean)
                m_ToolStrip.Visible = value
            End Set
        End Property

        Public Property Border() As Boolean
            Get
                Return m_Border
            End Get
            Set(ByVal value As Boolean)
                m_Border = value
                Changed()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value
                Changed()
            End Set
        End Property

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            Changed()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            Changed()
        End Sub

        ''' <summary>Any change outside OpenData/CloseData shows at once.</summary>
        Friend Sub Changed()
            If Not m_Open Then Redraw()
        End Sub

        Private Function PointCount() As Integer
            Dim n As Integer = 0
            For s As Integer = 0 To Math.Min(m_SeriesCount, m_Values.Count) - 1
                n = Math.Max(n, m_Values(s).Count)
            Next
            Return n
        End Function

        Private Shared Function DefaultColor(ByVal index As Integer) As Color
            Dim colors() As Color = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Crimson, Color.Purple}
            Return colors(index Mod colors.Length)
        End Function

        Private Function MakeFont(ByVal spec As FontSpec, ByVal size As Single, ByVal color As Color) As FontSpec
            spec.Family = Font.FontFamily.Name
            spec.Size = size
            spec.FontColor = color
            spec.Fill.IsVisible = False
            spec.Border.IsVisible = False
            Return spec
        End Function

        ''' <summary>Builds the ZedGraph pane again from the data and settings.</summary>
        Private Sub Redraw()
            Dim pane As GraphPane = m_Graph.GraphPane
            Dim points As Integer = PointCount()
            Dim size As Single = Font.SizeInPoints
            Dim labelFormat As String = "F" & m_AxisY.LabelsFormat.Decimals

            pane.CurveList.Clear()
            pane.GraphObjList.Clear()
            pane.IsFontsScaled = False
            pane.Fill = New Fill(BackColor)
            pane.Chart.Fill = New Fill(Color.White)
            pane.Border.IsVisible = m_Border
            pane.Border.Color = m_BorderColor

            Dim titles As New List(Of String)
            For Each t As ChartTitle In m_Titles
                If t.Text <> "" Then titles.Add(t.Text)
            Next
            pane.Title.Text = String.Join(vbLf, titles.ToArray())
            pane.Title.IsVisible = titles.Count > 0
            MakeFont(pane.Title.FontSpec, size + 3, Title(0).TextColor).IsBold = True
            m_AxisX.Apply(pane.XAxis, size)
            m_AxisY.Apply(pane.YAxis, size)

            ' One label per point on a text axis; the points sit at X = 1 .. points.
            Dim labels(points - 1) As String
            Dim x(points - 1) As Double
            For p As Integer = 0 To points - 1
                labels(p) = Legend(p)
                x(p) = p + 1
            Next
            pane.XAxis.Type = AxisType.Text
            pane.XAxis.Scale.TextLabels = labels
            pane.XAxis.Scale.FontSpec.Angle = If(points > 12, 90, 0)
            pane.YAxis.Scale.Format = labelFormat
            pane.YAxis.Scale.MinAuto = True
            pane.YAxis.Scale.MaxAuto = True

            Dim lowest As Double = Double.MaxValue
            For s As Integer = 0 To m_SeriesCount - 1
                Dim y(points - 1) As Double
                For p As Integer = 0 To points - 1
                    If s < m_Values.Count AndAlso p < m_Values(s).Count Then y(p) = m_Values(s)(p) Else y(p) = PointPairBase.Missing
                    If y(p) <> PointPairBase.Missing Then lowest = Math.Min(lowest, y(p))
                Next
                Dim c As Color = Series(s).Color
                If m_Gallery = Gallery.Bar Then
                    Dim bar As BarItem = pane.AddBar(SerLeg(s), x, y, c)
                    If m_Chart3D Then bar.Bar.Fill = New Fill(c, Color.White, c)
                    If Not m_Chart3D Then bar.Bar.Fill = New Fill(c)
                Else
                    Dim line As LineItem = pane.AddCurve(SerLeg(s), x, y, c, SymbolType.Circle)
                    line.Line.Width = If(m_Chart3D, 3.0F, 1.5F)
                    line.Symbol.Fill = New Fill(c)
                    line.Symbol.Size = 5
                    If m_PointLabels Then
                        For p As Integer = 0 To points - 1
                            If y(p) <> PointPairBase.Missing Then
                                Dim label As New TextObj(y(p).ToString(labelFormat), x(p), y(p), CoordType.AxisXYScale, AlignH.Center, AlignV.Bottom)
                                MakeFont(label.FontSpec, size, m_PointLabelColor)
                                pane.GraphObjList.Add(label)
                            End If
                        Next
                    End If
                End If
            Next
            If m_Gallery = Gallery.Bar AndAlso m_PointLabels AndAlso points > 0 Then
                BarItem.CreateBarLabels(pane, False, labelFormat, Font.FontFamily.Name, size, m_PointLabelColor, False, False, False)
                ' Level labels centred over the bars.
                For Each label As GraphObj In pane.GraphObjList
                    CType(label, TextObj).FontSpec.Angle = 0
                    label.Location.AlignH = AlignH.Center
                    label.Location.AlignV = AlignV.Bottom
                Next
            End If
            If m_AxisY.ForceZero AndAlso lowest >= 0 Then
                pane.YAxis.Scale.MinAuto = False
                pane.YAxis.Scale.Min = 0
            End If

            pane.Legend.IsVisible = m_SerLegBox AndAlso m_SerLegs.Exists(Function(t) t <> "")
            pane.Legend.Position = LegendPos.Right
            MakeFont(pane.Legend.FontSpec, size, ForeColor)

            m_Graph.AxisChange()
            m_Graph.Invalidate()
        End Sub
    End Class

    Public Class ChartSeries
        Private ReadOnly m_Owner As Chart
        Private m_Color As Color

        Friend Sub New(ByVal owner As Chart, ByVal color As Color)
            m_Owner = owner
            m_Color = color
        End Sub

        Public Property Color() As Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As Color)
                m_Color = value
                m_Owner.Changed()
            End Set
        End Property
    End Class

    Public Class ChartTitle
        Private ReadOnly m_Owner As Chart
        Private m_Text As String = ""
        Private m_TextColor As Color = Color.Black

        Friend Sub New(ByVal owner As Chart)
            m_Owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = If(value, "").Replace(vbCrLf, vbLf)
                m_Owner.Changed()
            End Set
        End Property

        Public Property TextColor() As Color
            Get
                Return m_TextColor
            End Get
            Set(ByVal value As Color)
                m_TextColor = value
                m_Owner.Changed()
            End Set
        End Property
    End Class

    Public Class ChartAxis
        Private ReadOnly m_Owner As Chart
        Private ReadOnly m_Title As ChartTitle
        Private ReadOnly m_LabelsFormat As LabelFormat
        Private m_ForceZero As Boolean = True

        Friend Sub New(ByVal owner As Chart)
            m_Owner = owner
            m_Title = New ChartTitle(owner)
            m_LabelsFormat = New LabelFormat(owner)
        End Sub

        Public ReadOnly Property Title() As ChartTitle
            Get
                Return m_Title
            End Get
        End Property

        Public ReadOnly Property LabelsFormat() As LabelFormat
            Get
                Return m_LabelsFormat
            End Get
        End Property

        ''' <summary>Starts the axis at zero when no value is below it.</summary>
        Public Property ForceZero() As Boolean
            Get
                Return m_ForceZero
            End Get
            Set(ByVal value As Boolean)
                m_ForceZero = value
                m_Owner.Changed()
            End Set
        End Property

        Friend Sub Apply(ByVal axis As ZedGraph.Axis, ByVal size As Single)
            axis.Title.Text = m_Title.Text
            axis.Title.IsVisible = m_Title.Text.Trim() <> ""
            axis.Title.FontSpec.Family = m_Owner.Font.FontFamily.Name
            axis.Title.FontSpec.Size = size + 1
            axis.Title.FontSpec.FontColor = m_Title.TextColor
            axis.Scale.FontSpec.Family = m_Owner.Font.FontFamily.Name
            axis.Scale.FontSpec.Size = size
            axis.MajorGrid.IsVisible = True
        End Sub
    End Class

    Public Class LabelFormat
        Private ReadOnly m_Owner As Chart
        Private m_Decimals As Integer = 2

        Friend Sub New(ByVal owner As Chart)
            m_Owner = owner
        End Sub

        Public Property Decimals() As Integer
            Get
                Return m_Decimals
            End Get
            Set(ByVal value As Integer)
                m_Decimals = value
                m_Owner.Changed()
            End Set
        End Property
    End Class

End Namespace
