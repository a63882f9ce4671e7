' Paints a panel with a linear gradient background, an offset solid shadow and a flat or bevelled
' edge. Each property setter stores its field and calls Invalidate, so a change shows at the next
' paint. PanelOnPaint, attached to Paint in New, fills the shadow rectangle first, then the
' background over it, then draws the edges around the whole client area. DrawPanelStyled and
' DrawEdges are overridable, so a derived panel can replace either step.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace NewPanel
Public Class AdvPanel
    Inherits Panel

    'Enumerations
    Enum BevelStyle
        ''' <summary>
        ''' Lowered is 0, and mStyle starts at its default, so a new panel draws the lowered bevel
        ''' until Style is set.
        ''' </summary>
        Lowered = 0
        Raised = 1
        Flat = 2
    End Enum

    ''' <summary>
    ''' These values equal those of LinearGradientMode with the same names; Horizontal (0) is what
    ''' an unassigned mGradientMode holds.
    ''' </summary>
    Enum PanelGradientMode
        BackwardDiagonal = 3
        ForwardDiagonal = 2
        Horizontal = 0
        Vertical = 1
    End Enum

    Enum ShadowMode
        ForwardDiagonal = 0
        Surrounded = 1
        Dropped = 2
    End Enum

    <Category("AdvancedPanel"), Description("Style of the shadow."), Browsable(True)>
    Public Property ShadowStyle As ShadowMode
        Get
            Return mShadowStyle
        End Get
        Set(value As ShadowMode)
            mShadowStyle = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The width of an edge."), Browsable(True)>
    Public Property EdgeWidth As Integer
        Get
            Return mEdgeWidth
        End Get
        Set(value As Integer)
            mEdgeWidth = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The fields start at their type defaults until set: colours are Color.Empty and integers are
    ''' 0.
    ''' </summary>
    Private mStartColor As Color
    Private mEndColor As Color
    Private mLightEdgeColor As Color
    Private mDarkEdgeColor As Color
    Private mEdgeWidth As Integer
    Private mGradientMode As PanelGradientMode
    Private mShadowShift As Integer
    Private mShadowColor As Color
    Private mRectRadius As Integer
    Private mFlatBorderColor As Color
    Private mFillColor As Color
    Private mStyle As BevelStyle
    Private mShadowStyle As ShadowMode

    <Category("AdvancedPanel"), Description("The style of the bevel."), Browsable(True)>
    Public Property Style As BevelStyle
        Get
            Return mStyle
        End Get
        Set(value As BevelStyle)
            mStyle = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The begin gradient color."), Browsable(True)>
    Public Property StartColor As Color
        Get
            Return mStartColor
        End Get
        Set(value As Color)
            mStartColor = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The end gradient color."), Browsable(True)>
    Public Property EndColor As Color
        Get
            Return mEndColor
        End Get
        Set(value As Color)
            mEndColor = value
            Invalidate()
        End Set
    End Property


    <Category("AdvancedPanel"), Description("The shadow shift."), Browsable(True)>
    Public Property ShadowShift As Integer
        Get
            Return mShadowShift
        End Get
        Set(value As Integer)
            mShadowShift = value
            Invalidate()
        End Set
    End Property


    <Category("AdvancedPanel"), Description("The shadow color."), Browsable(True)>
    Public Property ShadowColor As Color
        Get
            Return mShadowColor
        End Get
        Set(value As Color)
            mShadowColor = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The flat border color."), Browsable(True)>
    Public Property FlatBorderColor As Color
        Get
            Return mFlatBorderColor
        End Get
        Set(value As Color)
            mFlatBorderColor = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The gradient type."), Browsable(True)>
    Public Property BackgroundGradientMode As PanelGradientMode
        Get
            Return mGradientMode
        End Get
        Set(value As PanelGradientMode)
            mGradientMode = value
            Invalidate()
        End Set
    End Property

    <Category("AdvancedPanel"), Description("The corner round radius."), Browsable(True)>
    Public Property RectRadius As Integer
        Get
            Return mRectRadius
        End Get
        Set(value As Integer)
            mRectRadius = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        OnResize(Nothing)
        ' The handler runs when the base Panel's OnPaint raises Paint, which happens after the
        ' background has been painted.
        AddHandler Me.Paint, AddressOf PanelOnPaint



    End Sub


    Private Sub PanelOnPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Any exception ends painting silently and keeps whatever was already drawn. For example,
        ' LinearGradientBrush rejects a rectangle with zero width or height, which happens for the
        ' background when Width equals ShadowShift + 1.
        Try
            ' With Width 100, Height 50 and ShadowShift 3, the background is (0, 0, 96, 46),
            ' covering columns 0 to 95 and rows 0 to 45.
            Dim panelBg As Rectangle = New Rectangle(0, 0, Me.Width - Me.ShadowShift - 1, Me.Height - Me.ShadowShift - 1)
            ' In the same example the shadow starts at (4, 4) and is 99 by 49. It runs past the
            ' client area and is clipped, so a 4-pixel strip shows right of and below the
            ' background.
            Dim panelShadow As Rectangle = New Rectangle(Me.ShadowShift + 1, Me.ShadowShift + 1, Me.Width - 1, Me.Height - 1)
            Dim edgeRect As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            ' The shadow is filled first so the background covers all of it except the offset
            ' strip, and the edges go on top of both.
            DrawPanelStyled(e.Graphics, panelShadow)
            DrawPanelStyled(e.Graphics, panelBg)
            DrawEdges(e.Graphics, edgeRect)
        Catch
        End Try
    End Sub

    Protected Overridable Sub DrawEdges(ByVal g As Graphics, ByRef edgeRect As Rectangle)
        ' Only Flat uses EdgeWidth and FlatBorderColor; the bevels are always one-pixel lines in
        ' system colours.
        Select Case Me.Style
            Case BevelStyle.Flat
                Using p As Pen = New Pen(Me.FlatBorderColor, Me.EdgeWidth)
                    g.DrawRectangle(p, edgeRect)
                End Using

                Exit Select
            Case BevelStyle.Lowered
                Using p As Pen = New Pen(SystemColors.ControlDarkDark, 1)
                    ' Dark line from the top-right corner down the right side and along the bottom
                    ' to the left corner.
                    g.DrawLines(p, New Point() {New Point(edgeRect.Right, edgeRect.Top), New Point(edgeRect.Right, edgeRect.Bottom), New Point(edgeRect.Left, edgeRect.Bottom)})
                End Using

                Using p As Pen = New Pen(SystemColors.ControlLightLight, 1)
                    ' The light line runs along the top and down the left side. It stops at Right
                    ' - 1 and Bottom - 2 so it does not overwrite the dark corner pixels.
                    g.DrawLines(p, New Point() {New Point(edgeRect.Right - 1, edgeRect.Top), New Point(edgeRect.Left, edgeRect.Top), New Point(edgeRect.Left, edgeRect.Bottom - 2)})
                End Using

                Exit Select
            Case BevelStyle.Raised
                Using p As Pen = New Pen(SystemColors.ControlDarkDark, 1)
                    ' Dark line one pixel inside the right and bottom edges.
                    g.DrawLines(p, New Point() {New Point(edgeRect.Right - 1, edgeRect.Top), New Point(edgeRect.Right - 1, edgeRect.Bottom - 1), New Point(edgeRect.Left, edgeRect.Bottom - 1)})
                End Using

                Using p As Pen = New Pen(SystemColors.ControlLightLight, 1)
                    ' The light line runs only along the top, ending at Right - 2, short of the
                    ' dark right line.
                    g.DrawLines(p, New Point() {New Point(edgeRect.Left, edgeRect.Top), New Point(edgeRect.Right - 2, edgeRect.Top)})
                End Using

                Exit Select
        End Select
    End Sub

    Protected Overridable Sub DrawPanelStyled(ByVal g As Graphics, ByVal rect As Rectangle)
        Dim gm As LinearGradientMode
        Dim br As Brush = Nothing

        ' All four PanelGradientMode values are mapped, so gm keeps its default of Horizontal only
        ' for a value outside the enum.
        If Me.BackgroundGradientMode = PanelGradientMode.BackwardDiagonal Then
            gm = LinearGradientMode.BackwardDiagonal
        ElseIf Me.BackgroundGradientMode = PanelGradientMode.ForwardDiagonal Then
            gm = LinearGradientMode.ForwardDiagonal
        ElseIf Me.BackgroundGradientMode = PanelGradientMode.Horizontal Then
            gm = LinearGradientMode.Horizontal
        ElseIf Me.BackgroundGradientMode = PanelGradientMode.Vertical Then
            gm = LinearGradientMode.Vertical
        End If

        ' The gradient spans rect itself, so on the background it runs from StartColor to EndColor
        ' across the background rectangle, not the whole panel.
        br = New LinearGradientBrush(rect, Me.StartColor, Me.EndColor, gm)

        ' A rectangle starting at X = 0 is the background and takes the gradient. Any other X is
        ' the offset shadow, filled with ShadowColor.
        If rect.X = 0 Then
            g.FillRectangle(br, rect)
        Else
            ' The test looks only at X, so with ShadowShift = -1 the shadow rectangle starts at X
            ' = 0 and gets the gradient instead of ShadowColor.
            Using shadowBrush As New SolidBrush(Me.ShadowColor)
                g.FillRectangle(shadowBrush, rect)
            End Using
        End If

        br.Dispose()
    End Sub

    Private Sub PaintShadows(ByVal g As Graphics)

    End Sub

End Class
End Namespace
