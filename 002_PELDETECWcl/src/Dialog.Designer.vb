<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me._OK_Button = New System.Windows.Forms.Button()
        Me._Cancel_Button = New System.Windows.Forms.Button()
        Me._PictureBox = New System.Windows.Forms.PictureBox()
        Me._Label1 = New System.Windows.Forms.Label()
        Me._Label2 = New System.Windows.Forms.Label()
        Me._Label3 = New System.Windows.Forms.Label()
        Me._TextBox1 = New System.Windows.Forms.TextBox()
        Me._TextBox2 = New System.Windows.Forms.TextBox()
        Me._TextBox3 = New System.Windows.Forms.TextBox()
        Me._OptionalButton1 = New System.Windows.Forms.Button()
        Me._OptionalButton2 = New System.Windows.Forms.Button()
        Me._ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me._PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me._OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(232, 128)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        '_OK_Button
        '
        Me._OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._OK_Button.Location = New System.Drawing.Point(3, 3)
        Me._OK_Button.Name = "_OK_Button"
        Me._OK_Button.Size = New System.Drawing.Size(67, 23)
        Me._OK_Button.TabIndex = 0
        Me._OK_Button.Text = "OK"
        '
        '_Cancel_Button
        '
        Me._Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me._Cancel_Button.Name = "_Cancel_Button"
        Me._Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me._Cancel_Button.TabIndex = 1
        Me._Cancel_Button.Text = "Cancel"
        '
        '_PictureBox
        '
        Me._PictureBox.Location = New System.Drawing.Point(12, 12)
        Me._PictureBox.Name = "_PictureBox"
        Me._PictureBox.Size = New System.Drawing.Size(64, 64)
        Me._PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me._PictureBox.TabStop = False
        '
        '_Label1
        '
        Me._Label1.Location = New System.Drawing.Point(88, 15)
        Me._Label1.Name = "_Label1"
        Me._Label1.Size = New System.Drawing.Size(136, 20)
        Me._Label1.Text = "Label1"
        '
        '_Label2
        '
        Me._Label2.Location = New System.Drawing.Point(88, 47)
        Me._Label2.Name = "_Label2"
        Me._Label2.Size = New System.Drawing.Size(136, 20)
        Me._Label2.Text = "Label2"
        '
        '_Label3
        '
        Me._Label3.Location = New System.Drawing.Point(88, 79)
        Me._Label3.Name = "_Label3"
        Me._Label3.Size = New System.Drawing.Size(136, 20)
        Me._Label3.Text = "Label3"
        '
        '_TextBox1
        '
        Me._TextBox1.Location = New System.Drawing.Point(232, 12)
        Me._TextBox1.Name = "_TextBox1"
        Me._TextBox1.Size = New System.Drawing.Size(146, 20)
        Me._TextBox1.TabIndex = 0
        '
        '_TextBox2
        '
        Me._TextBox2.Location = New System.Drawing.Point(232, 44)
        Me._TextBox2.Name = "_TextBox2"
        Me._TextBox2.Size = New System.Drawing.Size(146, 20)
        Me._TextBox2.TabIndex = 1
        '
        '_TextBox3
        '
        Me._TextBox3.Location = New System.Drawing.Point(232, 76)
        Me._TextBox3.Name = "_TextBox3"
        Me._TextBox3.Size = New System.Drawing.Size(146, 20)
        Me._TextBox3.TabIndex = 2
        '
        '_OptionalButton1
        '
        Me._OptionalButton1.Location = New System.Drawing.Point(12, 131)
        Me._OptionalButton1.Name = "_OptionalButton1"
        Me._OptionalButton1.Size = New System.Drawing.Size(100, 23)
        Me._OptionalButton1.TabIndex = 4
        Me._OptionalButton1.Text = "Option 1"
        Me._OptionalButton1.Visible = False
        '
        '_OptionalButton2
        '
        Me._OptionalButton2.Location = New System.Drawing.Point(118, 131)
        Me._OptionalButton2.Name = "_OptionalButton2"
        Me._OptionalButton2.Size = New System.Drawing.Size(100, 23)
        Me._OptionalButton2.TabIndex = 5
        Me._OptionalButton2.Text = "Option 2"
        Me._OptionalButton2.Visible = False
        '
        '_ProgressBar
        '
        Me._ProgressBar.Location = New System.Drawing.Point(12, 104)
        Me._ProgressBar.Name = "_ProgressBar"
        Me._ProgressBar.Size = New System.Drawing.Size(366, 18)
        Me._ProgressBar.TabIndex = 3
        Me._ProgressBar.Visible = False
        '
        'Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me._Cancel_Button
        Me.ClientSize = New System.Drawing.Size(390, 166)
        Me.Controls.Add(Me._PictureBox)
        Me.Controls.Add(Me._Label1)
        Me.Controls.Add(Me._Label2)
        Me.Controls.Add(Me._Label3)
        Me.Controls.Add(Me._TextBox1)
        Me.Controls.Add(Me._TextBox2)
        Me.Controls.Add(Me._TextBox3)
        Me.Controls.Add(Me._ProgressBar)
        Me.Controls.Add(Me._OptionalButton1)
        Me.Controls.Add(Me._OptionalButton2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialog"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me._PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents _PictureBox As System.Windows.Forms.PictureBox
    Private WithEvents _Label1 As System.Windows.Forms.Label
    Private WithEvents _Label2 As System.Windows.Forms.Label
    Private WithEvents _Label3 As System.Windows.Forms.Label
    Private WithEvents _Cancel_Button As System.Windows.Forms.Button
    Private WithEvents _OK_Button As System.Windows.Forms.Button
    Private WithEvents _OptionalButton1 As System.Windows.Forms.Button
    Private WithEvents _OptionalButton2 As System.Windows.Forms.Button
    Private WithEvents _TextBox1 As System.Windows.Forms.TextBox
    Private WithEvents _TextBox2 As System.Windows.Forms.TextBox
    Private WithEvents _TextBox3 As System.Windows.Forms.TextBox
    Private WithEvents _ProgressBar As System.Windows.Forms.ProgressBar


End Class
