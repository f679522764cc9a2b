Public Class frmPreferences

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' writedata rewrites all five presets from the values frmMain last loaded, with the chosen
    ''' one changed; the main window's buttons follow within a second.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If IsNumeric(txtAmount.Text) = False Then
            core.criticalmessage("The amount must be a number.", "Preferences")
            Exit Sub
        End If
        database.writedata(cboSlot.SelectedIndex + 1, txtName.Text, txtAmount.Text)
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        ' backupdatabase does not overwrite, so it throws when the file already exists.
        On Error GoTo ErrorRoutine
        database.backupdatabase(txtPath.Text)
        Exit Sub
ErrorRoutine:
        core.criticalmessage("The backup failed: " & Err.Description, "Backup Failed")
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        ' restoredatabase throws when the file can't be read, and leaves the database as it was.
        On Error GoTo ErrorRoutine
        database.restoredatabase(txtPath.Text)
        Exit Sub
ErrorRoutine:
        core.criticalmessage("The restore failed: " & Err.Description, "Restore Failed")
    End Sub

    Private Sub cmdAboutDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAboutDatabase.Click
        database.aboutme()
    End Sub
End Class
