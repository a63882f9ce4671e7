''' <summary>
''' Draws a bordered group box that collapses to its header strip and expands back to a remembered
''' size. Every collapse or expand goes through ExpandButton_Click, whether it comes from the
''' Expanded property, the expand button or a caption click. That method flips mExpanded, resizes
''' the control, recolours the header, swaps the arrow image and raises Expand. While the box is
''' expanded, OnResize copies each new size into mExpandedSize, and the next expand restores that
''' size.
''' </summary>
<System.ComponentModel.Designer(GetType(PELDETEC.Wcl.ExpandableGroupboxDesigner))> _
Public Class ExpandableGroupbox

    Public Event Expand As EventHandler
    Private mCaption As String
    Private mBorderColor As Color
    Private mExpanded As Boolean
    Private mCaptionColor As Color
    Private mExpandedSize As Size
    Private mHeaderClickExpands As Boolean

    <System.ComponentModel.Browsable(True)> _
    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal Value As String)
            mCaption = Value
            lblCaption.Text = Value
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Keep this DefaultValue string equal to the colour assigned in New, because the designer
    ''' compares against it to decide whether to write the property out; the same holds for the
    ''' other DefaultValue attributes here.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Color), "214, 213, 217")> _
    Public Property BorderColor() As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal Value As Color)
            mBorderColor = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Public Property Expanded() As Boolean
        Get
            Return mExpanded
        End Get
        Set(ByVal Value As Boolean)
            ' ExpandButton_Click flips the state instead of setting it, so it runs only on a real
            ' change; assigning the current value just repaints.
            If mExpanded <> Value Then ExpandButton_Click(Me, EventArgs.Empty)
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(Color), "51, 94, 168")> _
    Public Property CaptionColor() As Color
        Get
            Return Me.mCaptionColor
        End Get
        Set(ByVal Value As Color)
            mCaptionColor = Value
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(Size), "192, 88")> _
    <System.ComponentModel.Browsable(False)> _
    Public Property ExpandedSize() As Size
        Get
            Return mExpandedSize
        End Get
        Set(ByVal Value As Size)
            ' Clamped so an expanded box is never smaller than its header panel; with a header 30
            ' high, a requested height of 10 becomes 30.
            If Value.Height < Me.pnlHeader.Height Then
                Value.Height = Me.pnlHeader.Height
            End If
            If Value.Width < Me.pnlHeader.Width Then
                Value.Width = Me.pnlHeader.Width
            End If
            mExpandedSize = Value
            ' While collapsed, only the stored size changes, and it is applied at the next expand.
            If mExpanded Then
                Me.Size = Value
            End If
        End Set
    End Property
    <System.ComponentModel.DefaultValue(True)> _
    Public Property HeaderClickExpand() As Boolean
        Get
            Return mHeaderClickExpands
        End Get
        Set(ByVal Value As Boolean)
            mHeaderClickExpands = Value
        End Set
    End Property

    Sub New()
        InitializeComponent()

        mCaption = "Caption"
        mBorderColor = Color.FromArgb(214, 213, 217)
        mExpanded = True
        mCaptionColor = Color.FromArgb(51, 94, 168)
        mHeaderClickExpands = True
        ' The size left by InitializeComponent is the first size an expand restores.
        mExpandedSize = Me.Size
    End Sub

    Public Overridable Sub OnExpand()
        RaiseEvent Expand(Me, New EventArgs())
    End Sub

    Private Sub ExpandButton_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles ExpandButton.Click
        ' The flag must flip before resizing, because the resize runs OnResize, which stores the
        ' size only while mExpanded is True; this keeps the collapsed header-height size out of
        ' mExpandedSize.
        Me.mExpanded = Not Me.mExpanded
        If Me.mExpanded Then
            Me.Size = Me.mExpandedSize
            Me.pnlHeader.BackColor = Me.mCaptionColor
            Me.ExpandButton.Image = My.Resources.up_arrow32
        Else
            ' Collapsing keeps the width and cuts the height to the header's bottom edge.
            Me.Height = Me.pnlHeader.Bottom
            Me.pnlHeader.BackColor = Me.mBorderColor
            Me.ExpandButton.Image = My.Resources.down_arrow32
        End If
        Me.OnExpand()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' Any resize while expanded, from the user, docking or the designer, becomes the size the
        ' next expand restores.
        If Me.mExpanded Then Me.mExpandedSize = Size
        MyBase.OnResize(e)

    End Sub

    Private Sub lblCaption_Click(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles lblCaption.Click
        ' Caption clicks toggle only when HeaderClickExpand is on, while the button always
        ' toggles.
        If Me.mHeaderClickExpands Then
            Me.ExpandButton_Click(sender, e)
        End If

    End Sub

    Private Sub ExpandableGroupbox_Paint(ByVal sender As Object, _
ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' A 3-pixel pen centred on coordinate 1 and on Width - 2 and Height - 2 keeps the stroke
        ' inside the control; for Width 100 the right line covers columns 97 to 99 and the left
        ' line covers 0 to 2.
        Using borderPen As New Pen(Me.mBorderColor, 3)
            e.Graphics.DrawLine(borderPen, _
            1, 1, Me.Width - 2, 1)
            e.Graphics.DrawLine(borderPen, _
            1, 1, 1, Me.Height - 2)
            e.Graphics.DrawLine(borderPen, _
            Me.Width - 2, 1, Me.Width - 2, Me.Height - 2)
            e.Graphics.DrawLine(borderPen, _
            1, Me.Height - 2, Me.Width - 2, Me.Height - 2)
        End Using
    End Sub


    Private Sub pnlHeader_Paint(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint

    End Sub
End Class
