Public Class PropertyDialog


    Public Sub New(ByVal SettingClass As Object)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        SettingsPropertyGrid.SelectedObject = SettingClass
        ' Under Mono the grid's inner view keeps a size scaled twice, which hides its drop-down and
        ' browse buttons; sizing the grid again fits the view to it.
        SettingsPropertyGrid.Width += 1
        SettingsPropertyGrid.Width -= 1


    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns the object the grid edits in place, so changes made before Cancel stay on it as
    ''' well.
    ''' </summary>
    Public Function Get_SettingClass() As Object

        Return SettingsPropertyGrid.SelectedObject

    End Function


End Class
