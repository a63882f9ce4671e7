' The WinForms tests share one UI, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the next window that opens (an input box, a message box or a dialog) from inside its
''' own modal loop, as a user would.
''' </summary>
Friend Module Modal
    Friend Sub WhenShown(Act As Action(Of Form))
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                                   If shown Is Nothing Then Exit Sub
                                   timer.Stop()
                                   Act(shown)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Types each text into the next window's text box, if it has one, and presses its OK button,
    ''' one window after the other. The title of each window answered is added to Titles.
    ''' </summary>
    Friend Sub Answer(ParamArray Texts As String())
        Answer(New List(Of String), Texts)
    End Sub

    Friend Sub Answer(Titles As List(Of String), ParamArray Texts As String())
        WhenShown(Sub(f)
                      If Texts.Length > 1 Then Answer(Titles, Texts.Skip(1).ToArray())
                      Titles.Add(f.Text)
                      Dim box As TextBox = AllControls(f).OfType(Of TextBox).FirstOrDefault()
                      If box IsNot Nothing Then box.Text = Texts(0)
                      Press(f, "OK")
                  End Sub)
    End Sub

    Friend Sub Press(f As Form, ButtonText As String)
        AllControls(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = ButtonText).PerformClick()
    End Sub

    Friend Function AllControls(c As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child)
            list.AddRange(AllControls(child))
        Next
        Return list
    End Function

    ''' <summary>Calls a control's protected On... method, as the control's own input would.</summary>
    Friend Sub Raise(Target As Control, OnMethod As String, Args As EventArgs)
        Target.GetType().GetMethod(OnMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, {Args})
    End Sub

    Friend Function ScratchFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wcltests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
