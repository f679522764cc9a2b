' All tests share \MyCaf and \windows, so none run side by side.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers

    ''' <summary>
    ''' Closes every window and removes the data folder and the trial files, as on a device that
    ''' has never run the program.
    ''' </summary>
    Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is frmMain Then Shut(f) Else f.Dispose()
        Next
        If Directory.Exists("\MyCaf") Then Directory.Delete("\MyCaf", True)
        For Each name As String In {"enc.dll", "sofit.ludf", "serial.setting", "major.sef", "meta.mef", "false.ludf"}
            File.Delete("\windows\" & name)
        Next
    End Sub

    ''' <summary>
    ''' Closes a main window and stops its timers, which would go on reading the data files.
    ''' </summary>
    Sub Shut(ByVal main As frmMain)
        main.timloadvalues.Enabled = False
        main.getcurrentlevel.Enabled = False
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the action while a timer, which ticks inside every message box and message loop that
    ''' the action opens, answers each message box and hands every other open window to look once.
    ''' Returns the message boxes as "title: message". After ten seconds it ends the message loop.
    ''' </summary>
    Function Answering(ByVal action As Action, Optional ByVal look As Action(Of Form) = Nothing, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim boxes As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim ticks As Integer
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   If ticks = 100 Then Application.ExitThread()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal Then
                                           boxes.Add(f.Text & ": " & f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                           f.DialogResult = answer
                                       ElseIf look IsNot Nothing AndAlso seen.Add(f) Then
                                           ' Outside the tick, so that a message box that look opens is answered too.
                                           f.BeginInvoke(look, f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return boxes
    End Function

    ''' <summary>
    ''' True when the program has been told to end, as Application.Run then returns at once. Run
    ''' also takes the pending exit, which would otherwise close the next message box.
    ''' </summary>
    Function Ended() As Boolean
        Dim waited As Boolean
        Dim timer As New Timer With {.Interval = 2000}
        AddHandler timer.Tick, Sub()
                                   waited = True
                                   Application.ExitThread()
                               End Sub
        timer.Start()
        Application.Run()
        timer.Dispose()
        Return Not waited
    End Function

    ''' <summary>
    ''' Handles the window's messages until done is true, for at most five seconds.
    ''' </summary>
    Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(5)
        While Not done() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' Opens the main window on a new data folder, as Continue on the trial screen does, and
    ''' answers the reinstall message of its first load.
    ''' </summary>
    Function OpenMain() As frmMain
        Reset()
        Dim main As New frmMain
        Answering(Sub() main.Show())
        Return main
    End Function

    ''' <summary>
    ''' Clicks a picture button, as a tap does.
    ''' </summary>
    Sub Tap(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The one open window of the given type.
    ''' </summary>
    Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

End Module
