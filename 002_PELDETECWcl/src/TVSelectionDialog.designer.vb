<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TVSelectionDialog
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.RemoveAllButton = New System.Windows.Forms.Button()
        Me.ILBToolStrip = New System.Windows.Forms.ToolStrip()
        Me.SearchToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SearchNextToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PresetToolStripComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.SavePresetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeletePresetToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EditPresetNameToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ExpandAllButton = New System.Windows.Forms.Button()
        Me.FilterSourceTreeView = New TriStateTreeView()
        Me.SelectAllButton = New System.Windows.Forms.Button()
        Me.ILBToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ILBToolStrip
        '
        Me.ILBToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchToolStripButton, Me.SearchNextToolStripButton, Me.ToolStripSeparator1, Me.PresetToolStripComboBox, Me.SavePresetToolStripButton, Me.DeletePresetToolStripButton, Me.EditPresetNameToolStripButton})
        Me.ILBToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ILBToolStrip.Name = "ILBToolStrip"
        Me.ILBToolStrip.Size = New System.Drawing.Size(460, 25)
        Me.ILBToolStrip.TabIndex = 0
        '
        'SearchToolStripButton
        '
        Me.SearchToolStripButton.Name = "SearchToolStripButton"
        Me.SearchToolStripButton.Text = "Search"
        '
        'SearchNextToolStripButton
        '
        Me.SearchNextToolStripButton.Name = "SearchNextToolStripButton"
        Me.SearchNextToolStripButton.Text = "Search Next"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'PresetToolStripComboBox
        '
        Me.PresetToolStripComboBox.Name = "PresetToolStripComboBox"
        Me.PresetToolStripComboBox.Size = New System.Drawing.Size(150, 25)
        '
        'SavePresetToolStripButton
        '
        Me.SavePresetToolStripButton.Name = "SavePresetToolStripButton"
        Me.SavePresetToolStripButton.Text = "Save Preset"
        '
        'DeletePresetToolStripButton
        '
        Me.DeletePresetToolStripButton.Name = "DeletePresetToolStripButton"
        Me.DeletePresetToolStripButton.Text = "Delete Preset"
        '
        'EditPresetNameToolStripButton
        '
        Me.EditPresetNameToolStripButton.Name = "EditPresetNameToolStripButton"
        Me.EditPresetNameToolStripButton.Text = "Edit Preset Name"
        '
        'FilterSourceTreeView
        '
        Me.FilterSourceTreeView.Location = New System.Drawing.Point(12, 28)
        Me.FilterSourceTreeView.Name = "FilterSourceTreeView"
        Me.FilterSourceTreeView.Size = New System.Drawing.Size(436, 300)
        Me.FilterSourceTreeView.TabIndex = 1
        '
        'SelectAllButton
        '
        Me.SelectAllButton.Location = New System.Drawing.Point(12, 340)
        Me.SelectAllButton.Name = "SelectAllButton"
        Me.SelectAllButton.Size = New System.Drawing.Size(75, 23)
        Me.SelectAllButton.TabIndex = 2
        Me.SelectAllButton.Text = "Select All"
        '
        'RemoveAllButton
        '
        Me.RemoveAllButton.Location = New System.Drawing.Point(93, 340)
        Me.RemoveAllButton.Name = "RemoveAllButton"
        Me.RemoveAllButton.Size = New System.Drawing.Size(75, 23)
        Me.RemoveAllButton.TabIndex = 3
        Me.RemoveAllButton.Text = "Remove All"
        '
        'ExpandAllButton
        '
        Me.ExpandAllButton.Location = New System.Drawing.Point(174, 340)
        Me.ExpandAllButton.Name = "ExpandAllButton"
        Me.ExpandAllButton.Size = New System.Drawing.Size(75, 23)
        Me.ExpandAllButton.TabIndex = 4
        Me.ExpandAllButton.Text = "Expand All"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(292, 340)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(373, 340)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        '
        'TVSelectionDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(460, 375)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ExpandAllButton)
        Me.Controls.Add(Me.RemoveAllButton)
        Me.Controls.Add(Me.SelectAllButton)
        Me.Controls.Add(Me.FilterSourceTreeView)
        Me.Controls.Add(Me.ILBToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TVSelectionDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selection"
        Me.ILBToolStrip.ResumeLayout(False)
        Me.ILBToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RemoveAllButton As System.Windows.Forms.Button
    Friend WithEvents ILBToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SearchToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchNextToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExpandAllButton As System.Windows.Forms.Button
    Friend WithEvents FilterSourceTreeView As TriStateTreeView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllButton As System.Windows.Forms.Button
    Friend WithEvents SavePresetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeletePresetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditPresetNameToolStripButton As System.Windows.Forms.ToolStripButton
    Public WithEvents PresetToolStripComboBox As System.Windows.Forms.ToolStripComboBox

End Class
