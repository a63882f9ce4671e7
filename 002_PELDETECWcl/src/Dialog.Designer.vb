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
