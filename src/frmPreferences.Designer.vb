Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSlot As System.Windows.Forms.Label
    Friend WithEvents cboSlot As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents cmdAboutDatabase As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblSlot = New System.Windows.Forms.Label
        Me.cboSlot = New System.Windows.Forms.ComboBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblPath = New System.Windows.Forms.Label
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.cmdAboutDatabase = New System.Windows.Forms.Button
        '
        'lblSlot
        '
        Me.lblSlot.Location = New System.Drawing.Point(8, 8)
        Me.lblSlot.Size = New System.Drawing.Size(56, 16)
        Me.lblSlot.Text = "Preset:"
        '
        'cboSlot
        '
        Me.cboSlot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSlot.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cboSlot.Location = New System.Drawing.Point(64, 8)
        Me.cboSlot.Size = New System.Drawing.Size(56, 22)
        Me.cboSlot.SelectedIndex = 0
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 40)
        Me.lblName.Size = New System.Drawing.Size(56, 16)
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(64, 40)
        Me.txtName.Size = New System.Drawing.Size(168, 21)
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(8, 72)
        Me.lblAmount.Size = New System.Drawing.Size(56, 16)
        Me.lblAmount.Text = "Amount:"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(64, 72)
        Me.txtAmount.Size = New System.Drawing.Size(168, 21)
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(48, 104)
        Me.cmdSave.Size = New System.Drawing.Size(144, 24)
        Me.cmdSave.Text = "Save Preset"
        '
        'lblPath
        '
        Me.lblPath.Location = New System.Drawing.Point(8, 144)
        Me.lblPath.Size = New System.Drawing.Size(224, 16)
        Me.lblPath.Text = "Database backup file:"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(8, 160)
        Me.txtPath.Size = New System.Drawing.Size(224, 21)
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(8, 192)
        Me.cmdBackup.Size = New System.Drawing.Size(104, 24)
        Me.cmdBackup.Text = "Backup"
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(128, 192)
        Me.cmdRestore.Size = New System.Drawing.Size(104, 24)
        Me.cmdRestore.Text = "Restore"
        '
        'cmdAboutDatabase
        '
        Me.cmdAboutDatabase.Location = New System.Drawing.Point(48, 240)
        Me.cmdAboutDatabase.Size = New System.Drawing.Size(144, 24)
        Me.cmdAboutDatabase.Text = "About Database"
        '
        'frmPreferences
        '
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.cmdAboutDatabase)
        Me.Controls.Add(Me.cmdRestore)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.cboSlot)
        Me.Controls.Add(Me.lblSlot)
        Me.Text = "Preferences"

    End Sub

End Class
