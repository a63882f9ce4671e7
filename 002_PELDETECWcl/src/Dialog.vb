Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Drawing
Imports System.Environment
Imports System.Net


Partial Public Class Dialog

    Public Event CancelButton_clicked() 'this will be raised whenever the Cancel button is clicked.
    Public Event OptionalButton1_clicked() 'this will be raised whenever the first optional button is clicked.
    Public Event OptionalButton2_clicked() 'this will be raised whenever the second optional button is clicked.
    Public Event FileDownloadDone()

    ''' <summary>
    ''' Minimum length required in TextBox2 before OK may set the close flag. The constructor's
    ''' default of Nothing becomes 0 for a Short, which means no minimum.
    ''' </summary>
    Private m_ExpectedInputLength As Short
    Private m_DialogClose As Boolean

    ''' <summary>
    ''' Shows a Dialog with an OK and Cancel Button (and optionally more) for user input and button interactions
    ''' </summary>
    ''' <param name="ExpectedInputLength">Optional. Pass a value &gt; 0 to require this minimum length in TextBox 2 before the dialog may close.</param>
    Sub New(Optional ByVal ExpectedInputLength As Short = Nothing, Optional ByVal CompareTB2wTB3 As Boolean = False)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_ExpectedInputLength = ExpectedInputLength
    End Sub

    Private Sub Dialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Focus is set on Shown rather than Load, because a control cannot take focus until the
        ' form is visible.
        Me.TextBox1.Focus()
    End Sub

    Private Sub ProgressBar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressBar.DoubleClick
        ' Double-clicking the progress bar acts like Cancel. It sets the close flag and raises
        ' CancelButton_clicked without going through the button's own Click.
        Me.Cancel_Button_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' OK sets the close flag, and closes the dialog, only if at least one box has text and
    ''' TextBox2 meets the minimum.
    ''' With m_ExpectedInputLength = 8 and TextBox2 = "abc" (3 chars), the flag stays False. With
    ''' m_ExpectedInputLength = 0, any non-empty TextBox1 alone is enough.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'If the text boxes are empty or TextBox2 is shorter than the expected input length, close is constrained
        m_DialogClose = False

        'a) If Both TextBoxes are empty - close is constrained.
        If String.Equals(TextBox1.Text, "") And String.Equals(TextBox2.Text, "") Then
            m_DialogClose = False
        Else
            'a) If Text2 smaller than m_ExpectedInputLength - close is canceled
            'not doing TextBox1 as it is only used for the OldPassword.
            If TextBox2.Text.Length < m_ExpectedInputLength Then
            Else
                m_DialogClose = True

            End If
        End If

        ' The dialog closes with OK only when the checks above set the close flag.
        If m_DialogClose Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        'closes without check
        m_DialogClose = True

        RaiseEvent CancelButton_clicked()
    End Sub

    Private Sub OptionalButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionalButton1.Click

        RaiseEvent OptionalButton1_clicked() 'raise the OptionalButton1_clicked event which may be caught anywhere

    End Sub

    Private Sub OptionalButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionalButton2.Click

        RaiseEvent OptionalButton2_clicked() 'raise the OptionalButton2_clicked event which may be caught anywhere

    End Sub
    'Download functions of this Class.
    Sub DownloadFileStart(ByVal FileUrl As String, ByVal FileName As String, Optional ByVal OverWrite As Boolean = True)
        'Instantiate Library Client
        Dim libraryClient As New WebClient
        ' Both handlers are attached before DownloadFileAsync starts, so no progress or completion
        ' event is missed.
        AddHandler libraryClient.DownloadProgressChanged, AddressOf m_WCLibraryClient_DownloadProgressChanged
        AddHandler libraryClient.DownloadFileCompleted, AddressOf m_WCLibraryClient_DownloadFileCompleted
        'download path = My Documents
        Dim downloadPath As String = GetFolderPath(SpecialFolder.MyDocuments)

        ' New Uri throws UriFormatException for a malformed or relative URL, before any download
        ' starts. The file is written directly into the Documents folder under FileName.
        libraryClient.DownloadFileAsync(New Uri(FileUrl), downloadPath & IO.Path.DirectorySeparatorChar & FileName)
        Me.Cancel_Button.Text = "Cancel"
        Me.Label2.Visible = True
        Me.ProgressBar.Visible = True
    End Sub

    Private Sub m_WCLibraryClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)

        'receive size of downloaded file while it is incomplete
        Me.Invoke(Sub()
                      ' ProgressPercentage runs from 0 to 100, which matches the bar's default
                      ' range. If Maximum is set lower, this assignment throws.
                      Me.ProgressBar.Value = e.ProgressPercentage
                      ' This shows the percentage with a percent sign, so 42 becomes "42%".
                      Me.Label2.Text = e.ProgressPercentage & Chr(37)
                  End Sub)
    End Sub

    Private Sub m_WCLibraryClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

        'downloading complete - notify user
        Me.Invoke(Sub()
                      ' This runs whether the download succeeded, failed or was cancelled. e.Error
                      ' and e.Cancelled tell these cases apart: FileDownloadDone is raised only
                      ' for a file that arrived.
                      m_DialogClose = True
                      Me.Cancel_Button.Text = "Close"
                      If e.Error Is Nothing AndAlso Not e.Cancelled Then RaiseEvent FileDownloadDone()
                  End Sub)
        CType(sender, WebClient).Dispose()
    End Sub
End Class
