''' <summary>
''' The program's start. The trial check runs first; the program then runs on the window it left
''' open (frmMain for a correct serial), else on the trial screen, and ends with the last window.
''' </summary>
Module start

    ' True once a window has been open, so that from then on no open window ends the program.
    Dim started As Boolean

    Sub Main()
        layertrial.zero_checkpassword()
        started = Application.OpenForms.Count > 0
        AddHandler Application.Idle, AddressOf idle
        Application.Run()
        RemoveHandler Application.Idle, AddressOf idle
    End Sub

    ''' <summary>
    ''' When the check has ended the program, Application.Run returns at once and never gets
    ''' here, so the trial screen is not shown then.
    ''' </summary>
    Private Sub idle(ByVal sender As Object, ByVal e As System.EventArgs)
        If Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible) Then
            started = True
        ElseIf started Then
            Application.ExitThread()
        Else
            started = True
            Dim trial As New frmTrial
            trial.Show()
        End If
    End Sub

End Module
