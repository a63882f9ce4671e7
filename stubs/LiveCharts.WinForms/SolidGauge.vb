' Stand-in for LiveCharts.WinForms.SolidGauge, which is not served here: a plain WinForms control
' with no gauge drawing, holding only the members MonitorChartSolidGauge uses. Its colours and
' background are WPF types, as in the real control, so it cannot be created where WPF is missing.
Public Class SolidGauge
    Inherits UserControl

    Public Property From As Double
    Public Property [To] As Double
    Public Property Value As Double
    Public Property InnerRadius As Double
    Public Property FontSize As Single
    Public Property FontColor As System.Drawing.Color
    Public Property FromColor As System.Windows.Media.Color
    Public Property ToColor As System.Windows.Media.Color
    Public Property Background As System.Windows.Media.Brush
    Public Property LabelFormatter As Func(Of Double, String)
End Class
