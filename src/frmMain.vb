''' <summary>
''' Drives the main window: at load it has core verify the application files, starts two timers and
''' fills five preset buttons from five lists returned by the database module, reinstalling files
''' and exiting if any step fails. The five ListBox fields are the shared state. loadvalues replaces
''' them on each timloadvalues tick. Each preset button's click reads the same-numbered list, using
''' item 0 as the label and item 1 as the value passed to layercurrentcaflevel and written into the
''' record given to layercurrentdata. The other buttons and menu items open further forms, show
''' notices or call into the history and core modules.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' These start as empty placeholder lists; loadvalues replaces each with the list the database
    ''' module returns, so their items are only meaningful after that call.
    ''' </summary>
    Dim slot1 As New System.Windows.Forms.ListBox
    Dim slot2 As New System.Windows.Forms.ListBox
    Dim slot3 As New System.Windows.Forms.ListBox
    Dim slot4 As New System.Windows.Forms.ListBox
    Dim slot5 As New System.Windows.Forms.ListBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub pbMyCafLogo_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMyCafLogo.ParentChanged

    End Sub
    ''' <summary>
    ''' Fetches all five lists first, then sets the five button captions from item 0 of each. An
    ''' empty list makes Items.Item(0) throw, and with no handler here the error passes to the
    ''' caller's On Error routine: reinstall at load, shutdown on a timer tick. Captions set before
    ''' the failing list keep their new text.
    ''' </summary>
    Function loadvalues()
        slot1 = database.getvalue1()
        slot2 = database.getvalue2()
        slot3 = database.getvalue3()
        slot4 = database.getvalue4()
        slot5 = database.getvalue5()
        cmdValue1.Text = slot1.Items.Item(0)
        cmdValue2.Text = slot2.Items.Item(0)
        cmdValue3.Text = slot3.Items.Item(0)
        cmdValue4.Text = slot4.Items.Item(0)
        cmdvalue5.Text = slot5.Items.Item(0)
    End Function
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorRoutine
        core.verify()
        ' The level timer is enabled before the presets load; if loadvalues then fails, the error
        ' routine still exits the application.
        getcurrentlevel.Enabled = True
        loadvalues()
        ' The presets are reloaded every second only once they have loaded.
        timloadvalues.Enabled = True
        Exit Sub
ErrorRoutine:
        ' Any error from verify or from loadvalues lands here, so a failure of either kind
        ' triggers a reinstall.
        core.reinstall()
        core.criticalmessage("CRITICAL ERROR: Vital applications files were missing on application load. These have been reinstalled however the program must be restarted to resolve this completley", "CORE v1.3")
        Application.Exit()
    End Sub

    Private Sub getcurrentlevel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles getcurrentlevel.Tick
        ' A missing level file is skipped; timloadvalues then finds the data files gone and ends
        ' the program.
        On Error Resume Next
        lblCurrentLevel.Text = "Current Level:" & layercurrentcaflevel.getcurrentlevel()
    End Sub
    ''' <summary>
    ''' Needs at least two items in slot1, since item 1 is read. The level is added before the
    ''' record is built. With item 0 "A" and item 1 "5", the record is "A", then the current date
    ''' and time with no separator, then "(5)".
    ''' </summary>
    Private Sub cmdValue1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValue1.Click
        layercurrentcaflevel.addcurrentlevel(slot1.Items.Item(1))
        Dim dataassembly As String
        dataassembly = slot1.Items.Item(0) & System.DateTime.Now & "(" & slot1.Items.Item(1) & ")"
        layercurrentdata.addcurrentdata(dataassembly)
    End Sub

    ''' <summary>
    ''' Same steps as cmdValue1_Click using slot2; the handlers for slots 3 to 5 below follow the
    ''' same pattern.
    ''' </summary>
    Private Sub cmdValue2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValue2.Click
        layercurrentcaflevel.addcurrentlevel(slot2.Items.Item(1))
        Dim dataassembly As String
        dataassembly = slot2.Items.Item(0) & System.DateTime.Now & "(" & slot2.Items.Item(1) & ")"
        layercurrentdata.addcurrentdata(dataassembly)
    End Sub

    Private Sub cmdValue3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValue3.Click
        layercurrentcaflevel.addcurrentlevel(slot3.Items.Item(1))
        Dim dataassembly As String
        dataassembly = slot3.Items.Item(0) & System.DateTime.Now & "(" & slot3.Items.Item(1) & ")"
        layercurrentdata.addcurrentdata(dataassembly)
    End Sub

    Private Sub cmdValue4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValue4.Click
        layercurrentcaflevel.addcurrentlevel(slot4.Items.Item(1))
        Dim dataassembly As String
        dataassembly = slot4.Items.Item(0) & System.DateTime.Now & "(" & slot4.Items.Item(1) & ")"
        layercurrentdata.addcurrentdata(dataassembly)
    End Sub

    Private Sub cmdvalue5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdvalue5.Click
        layercurrentcaflevel.addcurrentlevel(slot5.Items.Item(1))
        Dim dataassembly As String
        dataassembly = slot5.Items.Item(0) & System.DateTime.Now & "(" & slot5.Items.Item(1) & ")"
        layercurrentdata.addcurrentdata(dataassembly)
    End Sub

    Private Sub cmdCustomInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomInput.Click
        ' Each click opens a new modeless instance, so repeated clicks give several windows.
        Dim custominput As New frmCustomInput
        custominput.Show()
    End Sub

    Private Sub pbEndDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEndDay.Click
        ' History is written before the levels are reset, in the order the notice that follows
        ' describes.
        layerhistory.puttohistory()
        layercurrentcaflevel.resetcurrentlevel()
        core.notifymessage("Current Levels & Current Data have both been reset and copied to the History folder, located in MyCaf\History\", "Complete")
    End Sub

    Private Sub pbCurrentDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCurrentDat.Click
        Dim currentdata As New frmCurrentData
        currentdata.Show()
    End Sub

    Private Sub lnkSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim support As New frmSupport
        support.Show()
    End Sub

    Private Sub pbHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHistory.Click
        core.notifymessage("The history is located under \MyCaf\History\.", "History Folder")
    End Sub

    Private Sub mnuCorePrompt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCorePrompt.Click
        Dim prompt As New frmCorePrompt
        prompt.Show()
    End Sub

    Private Sub mnuTerminateApplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTerminateApplication.Click
        core.terminate()
    End Sub

    Private Sub pbPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPreferences.Click
        Dim preferences As New frmPreferences
        preferences.Show()
    End Sub

    Private Sub pbSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSupport.Click
        Dim support As New frmSupport
        support.Show()
    End Sub

    ''' <summary>
    ''' When the presets can no longer be read (the data files were removed, or a restored file
    ''' holds no presets) both timers stop and the application exits; the next start verifies and
    ''' reinstalls the files.
    ''' </summary>
    Private Sub timloadvalues_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timloadvalues.Tick
        On Error GoTo ErrorRoutine
        ' Reloading replaces the slot lists on every tick, so the button captions and later clicks
        ' follow the latest presets.
        loadvalues()
        Exit Sub
ErrorRoutine:
        ' Both timers are disabled first so that neither tick handler runs again during shutdown.
        timloadvalues.Enabled = False
        getcurrentlevel.Enabled = False
        core.criticalmessage("CRITICAL ERROR: The drink presets could not be read. The program must be restarted to resolve this.", "CORE v1.3")
        Application.Exit()
    End Sub
End Class
