' Stand-in for LiveCharts.WinForms.CartesianChart, which is not served here: a plain WinForms
' control with no chart drawing, holding only what MonitorChartCartesian uses (the Control members).
Public Class CartesianChart
    Inherits UserControl
End Class
