' Helpers that drive the program's windows as a user does: the message loop, the main window, message boxes.
Module Ui
    Public Const Format As String = "{0,-20}{1,-10}{2,-10}{3,-17}{4,-7}{5,8}{6, 15}"

    ' Runs the message loop until done() holds or the seconds are up; returns done().
    Function PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until done() OrElse DateTime.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    Sub SetFirstRun(ByVal value As String)
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Halo 2 Stats")
        key.SetValue("firstrun", value)
        key.Close()
    End Sub

    Function OpenForms(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T)().ToList()
    End Function

    ' The main window on a later run: shown, its first-run check done.
    Function ShowMain() As Form1
        SetFirstRun("0")
        Dim main As New Form1
        main.Show()
        PumpUntil(Function() False, 0.5)
        Return main
    End Function

    Sub Download(ByVal main As Form1, ByVal name As String, Optional ByVal clan As Boolean = False)
        main.RadioButton2.Checked = clan
        main.RadioButton1.Checked = Not clan
        main.txtplayer.Text = name
        main.Button1.PerformClick()
    End Sub

    ' Does what action does, closes the message box it opens and returns that box's text.
    Function MessageOf(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                    If box Is Nothing Then Return
                                    closer.Stop()
                                    text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                    box.DialogResult = DialogResult.OK
                                End Sub
        closer.Start()
        action()
        closer.Dispose()
        Return text
    End Function

    ' Closes the windows a test opened, but not through Form1's Closed handler, which ends the program.
    Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        PumpUntil(Function() False, 0.2)
    End Sub
End Module
