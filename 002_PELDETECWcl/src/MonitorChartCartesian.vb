' A Windows Forms tile that shows a titled cartesian chart with a value label and a more button.
' Its properties read and write those child controls directly. Drops on the labels, the button or
' the chart are passed on through DragDropDone, and drags over the tile and its labels are
' accepted as copies. Pressing the title turns it gold and raises Title_MouseDown; releasing over
' the title or the tile raises Title_MouseUp and makes the title transparent again. Hovering tints
' the background until the cursor leaves the client area, and painting adds a faint one-pixel
' border.
Imports System.Drawing.Drawing2D
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
Public Class MonitorChartCartesian

    Public Event DragDropDone(Sender As Object, e As IDataObject, label As Windows.Forms.Label)
    Public Event Title_MouseDown(sender As Object, e As MouseEventArgs, label As Windows.Forms.Label)
    Public Event Title_MouseUp(sender As Object, e As MouseEventArgs, label As Windows.Forms.Label)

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
            ' the title transparent. The new colour is assigned only after that, so the reset does
            ' not overwrite it.
            OnMouseUp(Nothing)
            TitleLabel.BackColor = value
        End Set
    End Property
    Public Property MoreButton_Enabled As Boolean
        Get
            ' Reports visibility, not enabled state; UserControl_EnabledChanged overwrites it
            ' whenever the tile's Enabled changes.
            Return MoreButton.Visible
        End Get
        Set(value As Boolean)
            MoreButton.Visible = value
        End Set
    End Property
    Public Property Label_Value As String
        Get
            Return ValueLabel.Text
        End Get
        Set(value As String)
            ValueLabel.Text = value
        End Set
    End Property
    Private Sub MoreButton_Click(sender As Object, e As EventArgs) Handles MoreButton.Click

    End Sub
    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        BackColor = Color.Transparent
        ' The title and value labels take drops, which DragDropDone hands on.
        TitleLabel.AllowDrop = True
        ValueLabel.AllowDrop = True
    End Sub

    Private Sub ListViewMonitor_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop 'Qd la source est lâchée sur la cible

    End Sub
    Private Sub UserControl_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ValueLabel.DragDrop, MoreButton.DragDrop, CartesianChart.DragDrop, TitleLabel.DragDrop
        ' Drops land on the child controls, which cover the tile. The label that took the drop is
        ' passed on as the label argument, Nothing for the button or the chart.
        RaiseEvent DragDropDone(Me, e.Data, TryCast(sender, Windows.Forms.Label))
    End Sub
    Private Sub UserControl_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, TitleLabel.DragEnter, ValueLabel.DragEnter 'Qd la source glisse sur la cible
        e.Effect = DragDropEffects.Copy

    End Sub
    Private Sub TitleLabel_MouseDown(sender As Object, e As MouseEventArgs) Handles TitleLabel.MouseDown
        MovingLocation = e.Location
        RaiseEvent Title_MouseDown(Me, e, TitleLabel)
        ' Gold is set after the event, so it replaces any colour a listener sets during
        ' Title_MouseDown until the next mouse-up.
        TitleLabel.BackColor = Color.Gold
    End Sub
    Private Sub TitleLabel_MouseUp(sender As Object, e As MouseEventArgs) Handles TitleLabel.MouseUp, Me.MouseUp
        ' The mouse arguments are always Nothing here, whichever control the release came from.
        RaiseEvent Title_MouseUp(Me, Nothing, TitleLabel)
        TitleLabel.BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim borderP = New Pen(Color.FromArgb(25, 161, 161, 161), 1)
        ' Width and height lose one because a one-pixel pen draws the right and bottom edges at X
        ' + Width and Y + Height. For a 200 by 100 tile the border spans 0..199 by 0..99.
        e.Graphics.DrawRectangle(borderP, ClientRectangle.X, ClientRectangle.Y, ClientRectangle.Width - 1, ClientRectangle.Height - 1)
        borderP.Dispose()
    End Sub

    Private Sub UserControl_MouseEnter(sender As Object, e As EventArgs) Handles MoreButton.MouseEnter, TitleLabel.MouseEnter, Me.MouseEnter
        ' Only a direct call with Nothing clears the tint; mouse-enter events raised by Windows
        ' Forms carry arguments and apply the translucent grey.
        If e Is Nothing Then
            BackColor = Color.Transparent
        Else
            BackColor = Color.FromArgb(25, 161, 161, 161)
        End If

    End Sub
    Private Sub UserControl_MouseLeave(sender As Object, e As EventArgs) Handles MoreButton.MouseLeave, TitleLabel.MouseLeave, Me.MouseLeave
        ' Moving from the tile onto a child raises MouseLeave while the cursor is still inside, so
        ' the tint is kept until the cursor is outside the client area.
        If Me.ClientRectangle.Contains(Me.PointToClient(Cursor.Position)) Then
        Else
            BackColor = Color.Transparent
        End If
    End Sub

    Private Sub UserControl_MouseClick(sender As Object, e As EventArgs) Handles MoreButton.Click, TitleLabel.MouseClick, MyBase.MouseClick

    End Sub

    Private Sub UserControl_EnabledChanged(sender As Object, e As EventArgs) Handles MoreButton.EnabledChanged, MyBase.EnabledChanged

        MoreButton.Visible = Me.Enabled

    End Sub

End Class
