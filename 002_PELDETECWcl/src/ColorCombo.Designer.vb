Partial Class ColorCombo
    Inherits Windows.Forms.ComboBox

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Clean up any resources being used.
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
        components = New System.ComponentModel.Container

    End Sub

End Class
