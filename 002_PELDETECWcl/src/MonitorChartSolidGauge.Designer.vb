<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MonitorChartSolidGauge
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
        Me.SolidGauge = New LiveCharts.WinForms.SolidGauge()
        Me.MoreButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SolidGauge
        '
        Me.SolidGauge.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SolidGauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SolidGauge.FontColor = System.Drawing.Color.Black
        Me.SolidGauge.FontSize = 28.0!
        Me.SolidGauge.Location = New System.Drawing.Point(1, 26)
        Me.SolidGauge.Name = "SolidGauge"
        Me.SolidGauge.Size = New System.Drawing.Size(394, 369)
        Me.SolidGauge.TabIndex = 122
        Me.SolidGauge.Text = "SolidGauge1"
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
        'MonitorChartSolidGauge
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SolidGauge)
        Me.Controls.Add(Me.MoreButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.Name = "MonitorChartSolidGauge"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(396, 396)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SolidGauge As LiveCharts.WinForms.SolidGauge
    Friend WithEvents MoreButton As Button
    Friend WithEvents TitleLabel As Label
End Class
