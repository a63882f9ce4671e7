Partial Class ExpandableGroupbox
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.ExpandButton = New System.Windows.Forms.Button()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.pnlHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlHeader.Controls.Add(Me.ExpandButton)
        Me.pnlHeader.Controls.Add(Me.lblCaption)
        Me.pnlHeader.Location = New System.Drawing.Point(8, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(176, 16)
        Me.pnlHeader.TabIndex = 0
        '
        'ExpandButton
        '
        Me.ExpandButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.ExpandButton.FlatAppearance.BorderSize = 0
        Me.ExpandButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpandButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpandButton.ForeColor = System.Drawing.Color.White
        Me.ExpandButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.down_arrow32
        Me.ExpandButton.Location = New System.Drawing.Point(152, 0)
        Me.ExpandButton.Name = "ExpandButton"
        Me.ExpandButton.Size = New System.Drawing.Size(20, 16)
        Me.ExpandButton.TabIndex = 1
        Me.ExpandButton.UseVisualStyleBackColor = False
        '
        'lblCaption
        '
        Me.lblCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Location = New System.Drawing.Point(6, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(148, 16)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Caption"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExpandableGroupbox
        '
        Me.Controls.Add(Me.pnlHeader)
        Me.Name = "ExpandableGroupbox"
        Me.Size = New System.Drawing.Size(192, 88)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents ExpandButton As System.Windows.Forms.Button
    Friend WithEvents lblCaption As System.Windows.Forms.Label

End Class
