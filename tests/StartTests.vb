''' <summary>
''' Runs start.Main against trial files prepared through pinTRIAL and checks which boxes and windows
''' result. Answering hands each window to the look action once, so a count of zero shows that the
''' check ended the program before any window opened.
''' </summary>
Public Class StartTests

    <Fact()>
    Sub FirstRunSeedsTheCodesAndTheTrialScreenGoesOnToTheMainWindow()
        Reset()
        Dim days As String = Nothing
        Dim main As frmMain = Nothing
        ' Continuing from the trial screen opens the main window. Shutting it leaves no visible
        ' window, so the idle handler ends the message loop.
        Answering(Sub() start.Main(), Sub(f)
                                          If TypeOf f Is frmTrial Then
                                              days = CType(f, frmTrial).lblDays.Text
                                              CType(f, frmTrial).cmdContinue.PerformClick()
                                          ElseIf TypeOf f Is frmMain Then
                                              main = f
                                              Shut(main)
                                          End If
                                      End Sub)
        Assert.Equal("10 days left in the trial.", days)
        Assert.Equal(4, pinTRIAL.otherexists())
        Assert.NotNull(main)
    End Sub

    <Fact()>
    Sub LockFileEndsTheProgramWithNoWindow()
        Reset()
        ' With the lock file present, the check deadlocks before any window opens.
        pinTRIAL.metacreate()
        Dim windows As Integer
        Dim boxes = Answering(Sub() start.Main(), Sub(f) windows += 1)
        Assert.Equal({"Program Dead-Locked: Application Cannot Run - Please contact BrideTix Services"}, boxes)
        Assert.Equal(0, windows)
    End Sub

    <Fact()>
    Sub MissingCodeFilesEndTheProgramAsCorrupt()
        Reset()
        pinTRIAL.writecode("enc", "14")
        Dim windows As Integer
        Dim boxes = Answering(Sub() start.Main(), Sub(f) windows += 1)
        Assert.Equal("Files Corrupt", boxes.Single().Split(":"c)(0))
        Assert.Equal(0, windows)
    End Sub

    <Fact()>
    Sub TrialOverLeavesOnlyRegisteringAndWrongCodesEndTheProgram()
        Reset()
        ' After makenewday(0) the trial screen takes its over case and leaves Continue disabled;
        ' closing it lets the idle handler end the loop.
        pinTRIAL.makenewday(0)
        Dim shown As String = Nothing
        Answering(Sub() start.Main(), Sub(f)
                                          shown = CType(f, frmTrial).lblDays.Text & " " & CType(f, frmTrial).cmdContinue.Enabled
                                          f.Close()
                                      End Sub)
        Assert.Equal("The trial is over. Enter a serial to go on using MyCaf 2.0. False", shown)

        pinTRIAL.writecode("enc", "51")
        Dim boxes = Answering(Sub() start.Main())
        Assert.Equal("Error 986", boxes.Single().Split(":"c)(0))
        ' The wrong code ends the program with Error 986 and leaves the day result at 100.
        Assert.Equal(100, pinTRIAL.getdayresult())
    End Sub

    <Fact()>
    Sub WrongSerialsCountDownToTheLock()
        Reset()
        pinTRIAL.createTRIALFILES()
        Dim trial As New frmTrial
        trial.Show()
        trial.txtSerial.Text = "12345-67890"
        For wrong As Integer = 1 To 3
            Dim boxes = Answering(Sub() trial.cmdRegister.PerformClick())
            ' Each wrong serial lowers the count, so wrong = 1 reports 2 attempts left and the
            ' third reports 0.
            Assert.Equal("Wrong Serial: Wrong serial numbered entered. " & 3 - wrong & " attempts left. The program will deadlock after all attempts have been used", boxes.Single())
        Next
        Assert.False(pinTRIAL.metaexists())

        ' The fourth wrong serial creates the lock file, records 3 in false.ludf and ends the
        ' program.
        Assert.Equal("DeadLock", Answering(Sub() trial.cmdRegister.PerformClick()).Single().Split(":"c)(0))
        Assert.True(pinTRIAL.metaexists())
        Assert.Equal("3", File.ReadAllText("\windows\false.ludf").Trim())
        Assert.True(Ended())
    End Sub

End Class
