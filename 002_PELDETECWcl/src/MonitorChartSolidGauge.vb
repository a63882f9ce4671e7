' A Windows Forms tile that wraps a LiveCharts solid gauge under a title and a more button. Min,
' Max, Value, the colours and the inner radius read and write the gauge directly. LabelFormatter
' keeps a format choice and installs a matching label function on the gauge. Drops on the title,
' the button or the gauge are passed on through DragDropDone. Title presses and releases raise
' Title_MouseDown and Title_MouseUp while turning the title gold and back to transparent. Hovering
' tints the background, and painting adds a faint border.
Imports LiveCharts
Imports System.Drawing.Drawing2D
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class MonitorChartSolidGauge
    Public Event DragDropDone(Sender As Object, e As IDataObject, label As Windows.Forms.Label)
    ''' <summary>
    ''' Label format choice held by LabelFormatter and applied to the gauge's label.
    ''' </summary>
    Public Enum TextFormat
        Number
        Pourcent
    End Enum
    ''' <summary>
    ''' Backs LabelFormatter; until that property is set, the gauge keeps its own label function,
    ''' whatever this field holds.
    ''' </summary>
    Private FormatString As TextFormat
    Private Drag_DropRectangle As Rectangle
    Private DragAsp_DropRectangle As Rectangle
    Private Drag_DropReady As Boolean
    Private Move_REquest As Boolean
    Private XMove As Integer
    Private YMove As Integer
    Private X_Posit As Integer
    Private Y_posit As Integer
    Private LastX As Integer
    Private LastY As Integer
    Private MovingLocation As Point
    Private Elips_Pos As Double
    Public Event Title_MouseDown(sender As Object, e As MouseEventArgs, label As Windows.Forms.Label)
    Public Event Title_MouseUp(sender As Object, e As MouseEventArgs, label As Windows.Forms.Label)
    Private MonitSel As Integer
    Public Property Title As String
        Get
            Return TitleLabel.Text
        End Get
        Set(value As String)
            TitleLabel.Text = value
        End Set
    End Property
    Public Property Title_Backcolor As Color
        Get
            Return TitleLabel.BackColor
        End Get
        Set(value As Color)
            ' OnMouseUp(Nothing) reaches TitleLabel_MouseUp, which raises Title_MouseUp and makes
            ' the title transparent, so the new colour must be assigned afterwards.
            OnMouseUp(Nothing)
            TitleLabel.BackColor = value
        End Set
    End Property
    Public Property MoreButton_Enabled As Boolean
        Get
            ' Reports visibility, which UserControl_EnabledChanged overwrites on every Enabled
            ' change.
            Return MoreButton.Visible
        End Get
        Set(value As Boolean)
            MoreButton.Visible = value
        End Set
    End Property
    Public Property Min As Double
        Get
            Return SolidGauge.From
        End Get
        Set(value As Double)
            SolidGauge.From = value
        End Set
    End Property
    Public Property Max As Double
        Get
            Return SolidGauge.To
        End Get
        Set(value As Double)
            SolidGauge.To = value
        End Set
    End Property

    Public Property Value As Double
        Get
            Return SolidGauge.Value
        End Get
        Set(value As Double)
            SolidGauge.Value = value

        End Set
    End Property

    Public Property FromColor As Windows.Media.Color
        Get
            Return SolidGauge.FromColor
        End Get
        Set(value As Windows.Media.Color)
            SolidGauge.FromColor = value
        End Set
    End Property
    Public Property ToColor As Windows.Media.Color
        Get
            Return SolidGauge.ToColor
        End Get
        Set(value As Windows.Media.Color)
            SolidGauge.ToColor = value
            ' A solid brush of the same colour replaces the translucent grey background set in the
            ' constructor.
            SolidGauge.Background = New Windows.Media.SolidColorBrush(value)
        End Set
    End Property
    Public Property InnerRadius As Double
        Get
            Return SolidGauge.InnerRadius
        End Get
        Set(value As Double)
            SolidGauge.InnerRadius = value
        End Set
    End Property
    Public Property LabelFormatter As TextFormat
        Get
            Return FormatString
        End Get
        Set(value As TextFormat)
            FormatString = value
            ' Pourcent shows the value as its share of the From..To range.
            If FormatString = TextFormat.Pourcent Then
                ' The lambda reads From and To each time it formats, so later Min or Max changes
                ' take effect without setting LabelFormatter again. With From 0, To 200 and v 50,
                ' the ratio is 0.25, which P0 shows as 25 percent in the current culture's layout.
                ' If To equals From, the Double division gives an infinite or NaN ratio instead of
                ' throwing.
                SolidGauge.LabelFormatter = Function(v As Double) ((v - SolidGauge.From) / (SolidGauge.To - SolidGauge.From)).ToString("P0")
            Else
                ' Number shows the raw value with the current culture's default Double formatting.
                SolidGauge.LabelFormatter = Function(v As Double) v.ToString()
            End If
        End Set
    End Property
    Private Sub MoreButton_Click(sender As Object, e As EventArgs) Handles MoreButton.Click

    End Sub
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        BackColor = Color.Transparent
        ' The title label takes drops, which DragDropDone hands on.
        TitleLabel.AllowDrop = True
        ' The background uses the same translucent grey as the hover tint, as a WPF media brush
        ' because the gauge takes WPF types; ToColor later replaces it.
        SolidGauge.Background = New Windows.Media.SolidColorBrush(Windows.Media.Color.FromArgb(25, 161, 161, 161))


    End Sub

    Private Sub ListViewMonitor_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop 'Qd la source est lâchée sur la cible

    End Sub
    Private Sub UserControl_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TitleLabel.DragDrop, MoreButton.DragDrop, SolidGauge.DragDrop
        ' Only the title, the button and the gauge forward drops. The label that took the drop is
        ' passed as the label argument, Nothing for the button or the gauge.
        RaiseEvent DragDropDone(Me, e.Data, TryCast(sender, Windows.Forms.Label))
    End Sub
    Private Sub UserControl_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, TitleLabel.DragEnter 'Qd la source glisse sur la cible
        e.Effect = DragDropEffects.Copy

    End Sub
    Private Sub TitleLabel_MouseDown(sender As Object, e As MouseEventArgs) Handles TitleLabel.MouseDown

        MovingLocation = e.Location
        RaiseEvent Title_MouseDown(Me, e, TitleLabel)
        ' Gold follows the event, so it replaces any colour a listener sets in Title_MouseDown
        ' until the next mouse-up.
        TitleLabel.BackColor = Color.Gold
    End Sub
    Private Sub TitleLabel_MouseUp(sender As Object, e As MouseEventArgs) Handles TitleLabel.MouseUp, Me.MouseUp
        ' Listeners always receive Nothing as the mouse arguments, even for a release on the
        ' title.
        RaiseEvent Title_MouseUp(Me, Nothing, TitleLabel)
        TitleLabel.BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim borderP = New Pen(Color.FromArgb(25, 161, 161, 161), 1)
        ' Width and height lose one because a one-pixel pen draws the right and bottom edges at X
        ' + Width and Y + Height, just outside the client area.
        e.Graphics.DrawRectangle(borderP, ClientRectangle.X, ClientRectangle.Y, ClientRectangle.Width - 1, ClientRectangle.Height - 1)
        borderP.Dispose()

    End Sub

    Private Sub UserControl_MouseEnter(sender As Object, e As EventArgs) Handles MoreButton.MouseEnter, TitleLabel.MouseEnter, Me.MouseEnter
        ' Only a direct call with Nothing clears the tint; mouse-enter events raised by Windows
        ' Forms carry arguments and apply the grey.
        If e Is Nothing Then
            BackColor = Color.Transparent
        Else
            BackColor = Color.FromArgb(25, 161, 161, 161)
        End If

    End Sub
    Private Sub UserControl_MouseLeave(sender As Object, e As EventArgs) Handles MoreButton.MouseLeave, TitleLabel.MouseLeave, Me.MouseLeave
        ' Passing from the tile onto a child raises MouseLeave while the cursor is still inside,
        ' so the tint stays until the cursor is outside the client area.
        If Me.ClientRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
        Else
            BackColor = Color.Transparent
        End If
    End Sub

    Private Sub UserControl_MouseClick(sender As Object, e As EventArgs) Handles MoreButton.Click, TitleLabel.MouseClick, MyBase.MouseClick

    End Sub

    Private Sub UserControl_EnabledChanged(sender As Object, e As EventArgs) Handles MoreButton.EnabledChanged, MyBase.EnabledChanged

        ' The button is shown only while the tile is enabled, overriding any value set through
        ' MoreButton_Enabled.
        MoreButton.Visible = Me.Enabled

    End Sub

End Class
