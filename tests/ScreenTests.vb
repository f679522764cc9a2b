''' <summary>
''' Drives each screen through its controls and checks the data files under \MyCaf\DataLUDF and the
''' message boxes that Answering collects as "title: message". Most tests begin with OpenMain, which
''' resets the device and answers the reinstall message, and end with Shut, so the main window's
''' timers stop before the next test deletes the files.
''' </summary>
Public Class ScreenTests

    Private Function DataLines(ByVal file As String) As String()
        Return IO.File.ReadAllLines("\MyCaf\DataLUDF\" & file)
    End Function

    <Fact()>
    Sub MainWindowLoadReinstallsTheFilesAndShowsPresetsAndLevel()
        Reset()
        Dim main As New frmMain
        ' On a freshly reset device the first load reinstalls the data files and shows exactly one
        ' message box, which Answering both answers and returns.
        Dim boxes = Answering(Sub() main.Show())
        Assert.StartsWith("LUDF Files Re-Installed: ", boxes.Single())
        Assert.Equal({"Filter", "Tea", "Coke", "Espresso", "Mocha"}, {main.cmdValue1.Text, main.cmdValue2.Text, main.cmdValue3.Text, main.cmdValue4.Text, main.cmdvalue5.Text})
        layercurrentcaflevel.addcurrentlevel(120)
        ' A timer refreshes the level label, not the add itself, so Pump waits up to five seconds
        ' for the text.
        Assert.True(Pump(Function() main.lblCurrentLevel.Text = "Current Level:120"))
        Shut(main)
    End Sub

    <Fact()>
    Sub PresetButtonLogsItsDrink()
        Dim main = OpenMain()
        main.cmdValue3.PerformClick()
        Assert.Equal({"45"}, DataLines("currentlevel.ludf"))
        Assert.Equal("No Current Data", DataLines("currentdata.ludf")(0))
        ' The log keeps its placeholder first line and appends name, timestamp and amount with no
        ' separator, so the pattern needs a digit right after the name.
        Assert.Matches("^Coke\d.*\(45\)$", DataLines("currentdata.ludf")(1))
        Shut(main)
    End Sub

    <Fact()>
    Sub CustomInputLogsAnyDrinkAndRefusesAnAmountThatIsNoNumber()
        Dim main = OpenMain()
        main.cmdCustomInput.PerformClick()
        Dim custom = Opened(Of frmCustomInput)()
        custom.txtName.Text = "Cola"
        custom.txtAmount.Text = "lots"
        Assert.Equal({"Custom Input: The amount must be a number."}, Answering(Sub() custom.cmdAdd.PerformClick()))
        Assert.Equal({"0"}, DataLines("currentlevel.ludf"))
        custom.txtAmount.Text = "35"
        custom.cmdAdd.PerformClick()
        Assert.Equal({"35"}, DataLines("currentlevel.ludf"))
        Assert.Matches("^Cola\d.*\(35\)$", DataLines("currentdata.ludf")(1))
        Shut(main)
    End Sub

    <Fact()>
    Sub CurrentDataShowsTheLog()
        Dim main = OpenMain()
        main.cmdValue2.PerformClick()
        ' Picture boxes have no PerformClick, so Tap raises their click directly.
        Tap(main.pbCurrentDat)
        Assert.Equal(layercurrentdata.getcurrentdatainfo(), Opened(Of frmCurrentData)().txtCurrentData.Text)
        ' Preset 2 is Tea at 80, so the shown log contains that amount in brackets.
        Assert.Contains("(80)", Opened(Of frmCurrentData)().txtCurrentData.Text)
        Shut(main)
    End Sub

    <Fact()>
    Sub EndDayArchivesTheLogAndResetsAndHistorySaysWhere()
        Dim main = OpenMain()
        main.cmdValue1.PerformClick()
        Dim log = layercurrentdata.getcurrentdatainfo()
        Assert.Equal("Complete", Answering(Sub() Tap(main.pbEndDay)).Single().Split(":"c)(0))
        Dim month = Date.Today.Month
        ' The archive path is built from today's date: on 7 March, for example, it is
        ' \MyCaf\History\3\3 7.txt. Its text is the log as it was before the day ended.
        Assert.Equal(log, File.ReadAllText("\MyCaf\History\" & month & "\" & month & " " & Date.Today.Day & ".txt"))
        Assert.Equal({"0"}, DataLines("currentlevel.ludf"))
        Assert.Equal({"No Current Data"}, DataLines("currentdata.ludf"))
        Assert.Equal({"History Folder: The history is located under \MyCaf\History\."}, Answering(Sub() Tap(main.pbHistory)))
        Shut(main)
    End Sub

    <Fact()>
    Sub PreferencesChangeOnePresetAndTheButtonsFollow()
        Dim main = OpenMain()
        Tap(main.pbPreferences)
        Dim preferences = Opened(Of frmPreferences)()
        ' Index 1 is slot 2, as cmdSave adds one to the selected index.
        preferences.cboSlot.SelectedIndex = 1
        preferences.txtName.Text = "Latte"
        preferences.txtAmount.Text = "ninety"
        Assert.Equal({"Preferences: The amount must be a number."}, Answering(Sub() preferences.cmdSave.PerformClick()))
        preferences.txtAmount.Text = "95"
        Assert.Equal({"Database Updated: Database Updated."}, Answering(Sub() preferences.cmdSave.PerformClick()))
        ' data.mcdb stores the five presets as name and amount lines in slot order, ten lines in
        ' all, and only the second pair has changed.
        Assert.Equal({"Filter", "180", "Latte", "95", "Coke", "45", "Espresso", "120", "Mocha", "86"}, DataLines("data.mcdb"))
        ' The main window takes up new presets on a timer, so Pump waits for the button text.
        Assert.True(Pump(Function() main.cmdValue2.Text = "Latte"))
        main.cmdValue2.PerformClick()
        Assert.Equal({"95"}, DataLines("currentlevel.ludf"))
        Shut(main)
    End Sub

    <Fact()>
    Sub PreferencesBackUpRestoreAndAboutDatabase()
        Dim main = OpenMain()
        Tap(main.pbPreferences)
        Dim preferences = Opened(Of frmPreferences)()
        preferences.txtPath.Text = "\MyCaf\backup.mcdb"
        Assert.Equal({"Complete: Backup successful."}, Answering(Sub() preferences.cmdBackup.PerformClick()))
        Assert.Equal("Backup Failed", Answering(Sub() preferences.cmdBackup.PerformClick()).Single().Split(":"c)(0))

        Answering(Sub() database.writedata(1, "Ristretto", 130))
        preferences.cmdRestore.PerformClick()
        ' The restore brings data.mcdb back to the backup, which undoes the Ristretto change to
        ' slot 1.
        Assert.Equal(File.ReadAllLines("\MyCaf\backup.mcdb"), DataLines("data.mcdb"))
        Assert.Equal("Filter", DataLines("data.mcdb")(0))
        preferences.txtPath.Text = "\MyCaf\missing.mcdb"
        Assert.Equal("Restore Failed", Answering(Sub() preferences.cmdRestore.PerformClick()).Single().Split(":"c)(0))
        preferences.txtPath.Text = "\MyCaf\DataLUDF\data.mcdb"
        preferences.cmdRestore.PerformClick()
        ' Restoring from the data file itself leaves its contents as they were.
        Assert.Equal(File.ReadAllLines("\MyCaf\backup.mcdb"), DataLines("data.mcdb"))

        preferences.cmdAboutDatabase.PerformClick()
        Assert.Equal("V 1.0 BETA, embedded Core Plugin", Opened(Of frmAboutDatabase)().lblVersion.Text)
        Shut(main)
    End Sub

    <Fact()>
    Sub DatabaseReadsEachSlotAndWritesAllFive()
        Reset()
        database.createfiles()
        database.createdatabase()
        Dim slots = {database.getvalue1(), database.getvalue2(), database.getvalue3(), database.getvalue4(), database.getvalue5()}
        ' Each getvalueN result holds the name as its first item and the amount as its second.
        Assert.Equal({"Filter 180", "Tea 80", "Coke 45", "Espresso 120", "Mocha 86"}, slots.Select(Function(s) s.Items(0) & " " & s.Items(1)))
        Answering(Sub() database.writedata(5, "Decaf", 3))
        ' Slot 9 is outside 1 to 5, and the check below shows that the file is unchanged by it.
        Answering(Sub() database.writedata(9, "Nothing", 1))
        Assert.Equal({"Filter", "180", "Tea", "80", "Coke", "45", "Espresso", "120", "Decaf", "3"}, DataLines("data.mcdb"))
    End Sub

    <Fact()>
    Sub SupportOpensAboutAndUpdate()
        Dim main = OpenMain()
        Tap(main.pbSupport)
        Dim support = Opened(Of frmSupport)()
        support.cmdAbout.PerformClick()
        support.cmdUpdate.PerformClick()
        Assert.Equal("About", Opened(Of frmAbout)().Text)
        Assert.Equal("ValnoLio", Opened(Of frmUpdate)().Text)
        Shut(main)
    End Sub

    <Fact()>
    Sub CorePromptRunsItsCommands()
        Dim main = OpenMain()
        main.mnuCorePrompt.PerformClick()
        Dim prompt = Opened(Of frmCorePrompt)()
        ' The main window is shut before any command runs, because its timers end the program once
        ' removeall deletes the files, as the next test shows; the prompt keeps working on its
        ' own.
        Shut(main)
        Dim enter = Function(command As String)
                        prompt.txtCommand.Text = command
                        Return Answering(Sub() prompt.cmdEnter.PerformClick())
                    End Function
        Assert.Equal({"CORE PROMPT: > !core<command>"}, enter("!core<help>"))
        Assert.Equal({"CORE PROMPT: BrideTix Core Files v1.3"}, enter("!core<about>"))
        ' Commands are matched case-sensitively, so a capital A is refused.
        Assert.Equal({"CORE PROMPT: Incorrect Command"}, enter("!core<About>"))

        Assert.Equal({"CORE PROMPT: The directory \MyCaf has been removed."}, enter("!core<removeall>"))
        Assert.False(Directory.Exists("\MyCaf"))
        Assert.StartsWith("LUDF Files Re-Installed: ", enter("!core<verify>").Single())
        Assert.True(File.Exists("\MyCaf\DataLUDF\data.mcdb"))
        Assert.Empty(enter("!core<verify>"))
        Assert.StartsWith("LUDF Files Re-Installed: ", enter("!core<reinstall>").Single())

        pinTRIAL.makenewday(0)
        Assert.Empty(enter("!core<trialdata>:_HASHRESET_881/c/d/AUTO"))
        ' The reset command brings the day count back to ten and shows no box.
        Assert.Equal(10, pinTRIAL.getdayresult())

        pinTRIAL.metacreate()
        Dim folder = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Try
            enter("!core<trialdata>:_HASHDESTROY_META_881/c/d/MANUAL")
        Finally
            ' The working directory is put back even if the command throws, so later tests resolve
            ' paths as before.
            Directory.SetCurrentDirectory(folder)
        End Try
        Assert.False(pinTRIAL.metaexists())

        Assert.Empty(enter("!core<terminate>"))
        ' terminate shows nothing but asks the program to end, which Ended detects.
        Assert.True(Ended())
    End Sub

    <Fact()>
    Sub RemovingTheDataFilesWithTheMainWindowOpenEndsTheProgram()
        Dim main = OpenMain()
        main.mnuCorePrompt.PerformClick()
        Opened(Of frmCorePrompt)().txtCommand.Text = "!core<removeall>"
        Dim boxes = Answering(Sub()
                                  Opened(Of frmCorePrompt)().cmdEnter.PerformClick()
                                  ' Ended runs inside Answering, so the critical box that the main
                                  ' window's timer raises after the deletion is answered and
                                  ' recorded as well.
                                  Assert.True(Ended())
                              End Sub)
        Assert.Equal({"CORE PROMPT: The directory \MyCaf has been removed.", "CORE v1.3: CRITICAL ERROR: The drink presets could not be read. The program must be restarted to resolve this."}, boxes)
        Shut(main)
    End Sub

    <Fact()>
    Sub TerminateApplicationEndsTheProgram()
        Dim main = OpenMain()
        main.mnuTerminateApplication.PerformClick()
        Assert.True(Ended())
        Shut(main)
    End Sub

End Class
