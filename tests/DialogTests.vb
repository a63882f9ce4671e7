Imports System.Net

Public Class DialogTests

    ''' <summary>
    ''' With a minimum of 8, OK leaves the dialog open for an empty or 3-character second box and
    ''' closes it with OK at exactly 8 characters.
    ''' </summary>
    <Fact>
    Public Sub Ok_ClosesOnlyWhenTheInputPassesItsChecks()
        Dim dialog As New PELDETEC.Wcl.Dialog(8)
        dialog.Show()
        dialog.OK_Button.PerformClick()
        Assert.True(dialog.Visible)
        dialog.TextBox2.Text = "abc"
        dialog.OK_Button.PerformClick()
        Assert.True(dialog.Visible)
        dialog.TextBox2.Text = "abcdefgh"
        dialog.OK_Button.PerformClick()
        Assert.False(dialog.Visible)
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
    End Sub

    <Fact>
    Public Sub Cancel_ClosesWithCancel_AndOptionalButtonsRaiseTheirEvents()
        Dim dialog As New PELDETEC.Wcl.Dialog()
        Dim events As New List(Of String)
        AddHandler dialog.OptionalButton1_clicked, Sub() events.Add("1")
        AddHandler dialog.OptionalButton2_clicked, Sub() events.Add("2")
        AddHandler dialog.CancelButton_clicked, Sub() events.Add("cancel")
        ' ShowDialog blocks, so the clicks run in the callback once the dialog is up; the optional
        ' buttons are made visible first so that they can be clicked.
        WhenShown(Sub(f)
                      dialog.OptionalButton1.Visible = True
                      dialog.OptionalButton2.Visible = True
                      dialog.OptionalButton1.PerformClick()
                      dialog.OptionalButton2.PerformClick()
                      dialog.Cancel_Button.PerformClick()
                  End Sub)
        Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
        ' The handlers run in click order, and Cancel closes the dialog with Cancel.
        Assert.Equal({"1", "2", "cancel"}, events)
    End Sub

    <Fact>
    Public Sub DownloadFileStart_SavesTheFileInDocuments_ShowingProgress()
        ' An upper bound of 300000 gives 300001 bytes; seed 1 makes the content the same on every
        ' run.
        Dim content(300000) As Byte
        Call New Random(1).NextBytes(content)
        ' Port 0 lets the system pick a free port, which is read and then released for
        ' HttpListener to take.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As New HttpListener
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        ' Only one request is answered, so the second download finds no listener.
        server.BeginGetContext(Sub(ar)
                                   Dim context As HttpListenerContext = server.EndGetContext(ar)
                                   ' Setting the length lets the dialog compute a percentage.
                                   context.Response.ContentLength64 = content.Length
                                   context.Response.OutputStream.Write(content, 0, content.Length)
                                   context.Response.Close()
                               End Sub, Nothing)

        Dim documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' A GUID in the name keeps runs from overwriting each other's files in Documents.
        Dim name As String = "download-" & Guid.NewGuid().ToString("N") & ".bin"
        Dim dialog As New PELDETEC.Wcl.Dialog()
        Dim done As Boolean = False
        AddHandler dialog.FileDownloadDone, Sub() done = True
        dialog.Show()
        dialog.DownloadFileStart("http://127.0.0.1:" & port & "/file.bin", name)
        ' The progress bar shows as soon as the download starts, before any data arrives.
        Assert.True(dialog.ProgressBar.Visible)
        Dim until As Date = Now.AddSeconds(20)
        ' Completion is reported through the message loop, so the test pumps events for up to 20
        ' seconds.
        While Not done AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        server.Close()

        Assert.True(done)
        Assert.Equal(content, File.ReadAllBytes(Path.Combine(documents, name)))
        ' When the download is done, the Cancel button reads Close and the progress reads 100.
        Assert.Equal("Close", dialog.Cancel_Button.Text)
        Assert.Equal(100, dialog.ProgressBar.Value)
        Assert.Equal("100%", dialog.Label2.Text)

        ' With the server gone the next download fails: the dialog ends it, but reports no file.
        done = False
        dialog.DownloadFileStart("http://127.0.0.1:" & port & "/file.bin", name)
        until = Now.AddSeconds(20)
        While dialog.Cancel_Button.Text <> "Close" AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.Equal("Close", dialog.Cancel_Button.Text)
        Assert.False(done)
        ' Removes the downloaded file from Documents.
        File.Delete(Path.Combine(documents, name))
        dialog.Close()
    End Sub
End Class
