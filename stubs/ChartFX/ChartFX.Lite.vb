' Stand-in for the SoftwareFX ChartFX Lite chart control under its assembly name ChartFX.Lite,
' which some files import as a namespace: the same chart as SoftwareFX.ChartFX.Lite.Chart.
Namespace ChartFX.Lite

    Public Class Chart
        Inherits SoftwareFX.ChartFX.Lite.Chart
    End Class

End Namespace
