<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonitorChartCartesian
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.MoreButton = New System.Windows.Forms.Button()
        Me.CartesianChart = New LiveCharts.WinForms.CartesianChart()
        Me.SuspendLayout()
        '
        'ValueLabel
        '
        Me.ValueLabel.BackColor = System.Drawing.Color.Transparent
        Me.ValueLabel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ValueLabel.ForeColor = System.Drawing.Color.White
        Me.ValueLabel.Location = New System.Drawing.Point(0, 1)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Padding = New System.Windows.Forms.Padding(0, 4, 4, 0)
        Me.ValueLabel.Size = New System.Drawing.Size(369, 25)
        Me.ValueLabel.TabIndex = 77
        Me.ValueLabel.Text = "Label"
        Me.ValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(1, 1)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Padding = New System.Windows.Forms.Padding(4, 4, 0, 0)
        Me.TitleLabel.Size = New System.Drawing.Size(216, 40)
        Me.TitleLabel.TabIndex = 75
        Me.TitleLabel.Text = "Title"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MoreButton
        '
        Me.MoreButton.BackColor = System.Drawing.Color.Transparent
        Me.MoreButton.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.MoreButton.FlatAppearance.BorderSize = 0
        Me.MoreButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.MoreButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.MoreButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MoreButton.Font = New System.Drawing.Font("Segoe MDL2 Assets", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MoreButton.ForeColor = System.Drawing.Color.Transparent
        Me.MoreButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.more_16
        Me.MoreButton.Location = New System.Drawing.Point(370, 1)
        Me.MoreButton.Name = "MoreButton"
        Me.MoreButton.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MoreButton.Size = New System.Drawing.Size(25, 25)
        Me.MoreButton.TabIndex = 121
        Me.MoreButton.TabStop = False
        Me.MoreButton.UseVisualStyleBackColor = False
        '
        'CartesianChart
        '
        Me.CartesianChart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CartesianChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CartesianChart.Location = New System.Drawing.Point(1, 26)
        Me.CartesianChart.Name = "CartesianChart"
        Me.CartesianChart.Size = New System.Drawing.Size(394, 369)
        Me.CartesianChart.TabIndex = 122
        Me.CartesianChart.Text = "CartesianChart"
        '
        'MonitorChartCartesian
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CartesianChart)
        Me.Controls.Add(Me.MoreButton)
        Me.Controls.Add(Me.ValueLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Name = "MonitorChartCartesian"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(396, 396)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ValueLabel As Label
    Friend WithEvents TitleLabel As Label
    Friend WithEvents MoreButton As Button
    Public WithEvents CartesianChart As LiveCharts.WinForms.CartesianChart

End Class
