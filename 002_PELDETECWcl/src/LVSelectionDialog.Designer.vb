<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LVSelectionDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Asset Class")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LVSelectionDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SelectionListView = New System.Windows.Forms.ListView()
        Me.SourceListView = New System.Windows.Forms.ListView()
        Me.RightButton = New System.Windows.Forms.Button()
        Me.UpButton = New System.Windows.Forms.Button()
        Me.DownButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SavePresetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.QuestionToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.EditPresetNameToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeletePresetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PresetToolStripComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.SourceListViewLabel = New System.Windows.Forms.Label()
        Me.SelectionListViewLabel = New System.Windows.Forms.Label()
        Me.ImportPresetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 416)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(486, 29)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(46, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(146, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(289, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(146, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'SelectionListView
        '
        Me.SelectionListView.AllowDrop = True
        Me.SelectionListView.Location = New System.Drawing.Point(261, 76)
        Me.SelectionListView.Name = "SelectionListView"
        Me.SelectionListView.ShowItemToolTips = True
        Me.SelectionListView.Size = New System.Drawing.Size(235, 334)
        Me.SelectionListView.TabIndex = 24
        Me.SelectionListView.UseCompatibleStateImageBehavior = False
        '
        'SourceListView
        '
        Me.SourceListView.AllowDrop = True
        Me.SourceListView.Location = New System.Drawing.Point(15, 76)
        Me.SourceListView.Name = "SourceListView"
        Me.SourceListView.ShowItemToolTips = True
        Me.SourceListView.Size = New System.Drawing.Size(212, 334)
        Me.SourceListView.TabIndex = 23
        Me.SourceListView.UseCompatibleStateImageBehavior = False
        '
        'RightButton
        '
        Me.RightButton.BackgroundImage = Global.PELDETEC.Wcl.My.Resources.Resources.right_arrow32
        Me.RightButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RightButton.Location = New System.Drawing.Point(233, 214)
        Me.RightButton.Name = "RightButton"
        Me.RightButton.Size = New System.Drawing.Size(28, 32)
        Me.RightButton.TabIndex = 30
        Me.RightButton.UseVisualStyleBackColor = True
        '
        'UpButton
        '
        Me.UpButton.Location = New System.Drawing.Point(232, 263)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(29, 24)
        Me.UpButton.TabIndex = 31
        Me.UpButton.UseCompatibleTextRendering = True
        '
        'DownButton
        '
        Me.DownButton.Location = New System.Drawing.Point(233, 293)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(28, 24)
        Me.DownButton.TabIndex = 32
        '
        'DeleteButton
        '
        Me.DeleteButton.BackgroundImage = Global.PELDETEC.Wcl.My.Resources.Resources.delete16
        Me.DeleteButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DeleteButton.Location = New System.Drawing.Point(503, 284)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(68, 30)
        Me.DeleteButton.TabIndex = 33
        Me.DeleteButton.Text = " Delete"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SavePresetToolStripButton, Me.QuestionToolStripButton, Me.ToolStripLabel1, Me.EditPresetNameToolStripButton, Me.DeletePresetToolStripButton, Me.PresetToolStripComboBox, Me.ImportPresetToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(582, 25)
        Me.ToolStrip1.TabIndex = 34
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SavePresetToolStripButton
        '
        Me.SavePresetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SavePresetToolStripButton.Image = CType(resources.GetObject("SavePresetToolStripButton.Image"), System.Drawing.Image)
        Me.SavePresetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SavePresetToolStripButton.Name = "SavePresetToolStripButton"
        Me.SavePresetToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SavePresetToolStripButton.Text = "Save Preset"
        '
        'QuestionToolStripButton
        '
        Me.QuestionToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.QuestionToolStripButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.question16
        Me.QuestionToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.QuestionToolStripButton.Name = "QuestionToolStripButton"
        Me.QuestionToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.QuestionToolStripButton.Text = "ToolStripButton1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel1.Text = " Load "
        '
        'EditPresetNameToolStripButton
        '
        Me.EditPresetNameToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditPresetNameToolStripButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.edit16
        Me.EditPresetNameToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditPresetNameToolStripButton.Name = "EditPresetNameToolStripButton"
        Me.EditPresetNameToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditPresetNameToolStripButton.Text = "Edit Preset Name"
        '
        'DeletePresetToolStripButton
        '
        Me.DeletePresetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeletePresetToolStripButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.delete16
        Me.DeletePresetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeletePresetToolStripButton.Name = "DeletePresetToolStripButton"
        Me.DeletePresetToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.DeletePresetToolStripButton.Text = "Delete Preset"
        '
        'PresetToolStripComboBox
        '
        Me.PresetToolStripComboBox.Name = "PresetToolStripComboBox"
        Me.PresetToolStripComboBox.Size = New System.Drawing.Size(180, 25)
        '
        'SourceListViewLabel
        '
        Me.SourceListViewLabel.AutoSize = True
        Me.SourceListViewLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceListViewLabel.Location = New System.Drawing.Point(15, 60)
        Me.SourceListViewLabel.Name = "SourceListViewLabel"
        Me.SourceListViewLabel.Size = New System.Drawing.Size(119, 13)
        Me.SourceListViewLabel.TabIndex = 35
        Me.SourceListViewLabel.Text = "//alphabetical properties"
        '
        'SelectionListViewLabel
        '
        Me.SelectionListViewLabel.AutoSize = True
        Me.SelectionListViewLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectionListViewLabel.Location = New System.Drawing.Point(259, 60)
        Me.SelectionListViewLabel.Name = "SelectionListViewLabel"
        Me.SelectionListViewLabel.Size = New System.Drawing.Size(99, 13)
        Me.SelectionListViewLabel.TabIndex = 36
        Me.SelectionListViewLabel.Text = "//avaiable properties"
        '
        'ImportPresetToolStripButton
        '
        Me.ImportPresetToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImportPresetToolStripButton.Image = Global.PELDETEC.Wcl.My.Resources.Resources.import16
        Me.ImportPresetToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportPresetToolStripButton.Name = "ImportPresetToolStripButton"
        Me.ImportPresetToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ImportPresetToolStripButton.Text = "ToolStripButton1"
        '
        'LVSelectionDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 471)
        Me.Controls.Add(Me.SelectionListViewLabel)
        Me.Controls.Add(Me.SourceListViewLabel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.DownButton)
        Me.Controls.Add(Me.UpButton)
        Me.Controls.Add(Me.RightButton)
        Me.Controls.Add(Me.SourceListView)
        Me.Controls.Add(Me.SelectionListView)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 500)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "LVSelectionDialog"
        Me.ShowInTaskbar = False
        Me.Text = "LVSelectionDlg"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SelectionListView As System.Windows.Forms.ListView
    Friend WithEvents SourceListView As System.Windows.Forms.ListView
    Friend WithEvents RightButton As System.Windows.Forms.Button
    Friend WithEvents UpButton As System.Windows.Forms.Button
    Friend WithEvents DownButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SavePresetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents QuestionToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents EditPresetNameToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeletePresetToolStripButton As System.Windows.Forms.ToolStripButton
    Public WithEvents PresetToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Public WithEvents SourceListViewLabel As System.Windows.Forms.Label
    Public WithEvents SelectionListViewLabel As System.Windows.Forms.Label
    Friend WithEvents ImportPresetToolStripButton As System.Windows.Forms.ToolStripButton


End Class
