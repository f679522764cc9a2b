Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pbMyCafLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdValue1 As System.Windows.Forms.Button
    Friend WithEvents cmdValue2 As System.Windows.Forms.Button
    Friend WithEvents cmdValue3 As System.Windows.Forms.Button
    Friend WithEvents cmdValue4 As System.Windows.Forms.Button
    Friend WithEvents pbCurrentDat As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCustomInput As System.Windows.Forms.Button
    Friend WithEvents pbEndDay As System.Windows.Forms.PictureBox
    Friend WithEvents cmdvalue5 As System.Windows.Forms.Button
    Friend WithEvents lblCurrentLevel As System.Windows.Forms.Label
    Friend WithEvents getcurrentlevel As System.Windows.Forms.Timer
    Friend WithEvents ctextlogo As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCorePrompt As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTerminateApplication As System.Windows.Forms.MenuItem
    Friend WithEvents pbPreferences As System.Windows.Forms.PictureBox
    Friend WithEvents pbSupport As System.Windows.Forms.PictureBox
    Friend WithEvents timloadvalues As System.Windows.Forms.Timer
    Friend WithEvents pbHistory As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.pbMyCafLogo = New System.Windows.Forms.PictureBox
        Me.ctextlogo = New System.Windows.Forms.ContextMenu
        Me.mnuCorePrompt = New System.Windows.Forms.MenuItem
        Me.mnuTerminateApplication = New System.Windows.Forms.MenuItem
        Me.cmdValue1 = New System.Windows.Forms.Button
        Me.cmdValue2 = New System.Windows.Forms.Button
        Me.cmdValue3 = New System.Windows.Forms.Button
        Me.cmdValue4 = New System.Windows.Forms.Button
        Me.cmdCustomInput = New System.Windows.Forms.Button
        Me.pbEndDay = New System.Windows.Forms.PictureBox
        Me.pbHistory = New System.Windows.Forms.PictureBox
        Me.pbCurrentDat = New System.Windows.Forms.PictureBox
        Me.cmdvalue5 = New System.Windows.Forms.Button
        Me.lblCurrentLevel = New System.Windows.Forms.Label
        Me.getcurrentlevel = New System.Windows.Forms.Timer
        Me.pbPreferences = New System.Windows.Forms.PictureBox
        Me.pbSupport = New System.Windows.Forms.PictureBox
        Me.timloadvalues = New System.Windows.Forms.Timer
        '
        'pbMyCafLogo
        '
        Me.pbMyCafLogo.ContextMenu = Me.ctextlogo
        Me.pbMyCafLogo.Image = CType(resources.GetObject("pbMyCafLogo.Image"), System.Drawing.Image)
        Me.pbMyCafLogo.Size = New System.Drawing.Size(240, 288)
        '
        'ctextlogo
        '
        Me.ctextlogo.MenuItems.Add(Me.mnuCorePrompt)
        Me.ctextlogo.MenuItems.Add(Me.mnuTerminateApplication)
        '
        'mnuCorePrompt
        '
        Me.mnuCorePrompt.Text = "Core Prompt"
        '
        'mnuTerminateApplication
        '
        Me.mnuTerminateApplication.Text = "Terminate Application"
        '
        'cmdValue1
        '
        Me.cmdValue1.Location = New System.Drawing.Point(8, 104)
        Me.cmdValue1.Size = New System.Drawing.Size(88, 24)
        Me.cmdValue1.Text = "Value1"
        '
        'cmdValue2
        '
        Me.cmdValue2.Location = New System.Drawing.Point(8, 136)
        Me.cmdValue2.Size = New System.Drawing.Size(88, 24)
        Me.cmdValue2.Text = "Value2"
        '
        'cmdValue3
        '
        Me.cmdValue3.Location = New System.Drawing.Point(8, 168)
        Me.cmdValue3.Size = New System.Drawing.Size(88, 24)
        Me.cmdValue3.Text = "Value3"
        '
        'cmdValue4
        '
        Me.cmdValue4.Location = New System.Drawing.Point(8, 200)
        Me.cmdValue4.Size = New System.Drawing.Size(88, 24)
        Me.cmdValue4.Text = "Value4"
        '
        'cmdCustomInput
        '
        Me.cmdCustomInput.Location = New System.Drawing.Point(136, 240)
        Me.cmdCustomInput.Size = New System.Drawing.Size(96, 24)
        Me.cmdCustomInput.Text = "Custom Input.."
        '
        'pbEndDay
        '
        Me.pbEndDay.Image = CType(resources.GetObject("pbEndDay.Image"), System.Drawing.Image)
        Me.pbEndDay.Location = New System.Drawing.Point(152, 104)
        Me.pbEndDay.Size = New System.Drawing.Size(80, 32)
        Me.pbEndDay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'pbHistory
        '
        Me.pbHistory.Image = CType(resources.GetObject("pbHistory.Image"), System.Drawing.Image)
        Me.pbHistory.Location = New System.Drawing.Point(152, 144)
        Me.pbHistory.Size = New System.Drawing.Size(80, 24)
        Me.pbHistory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'pbCurrentDat
        '
        Me.pbCurrentDat.Image = CType(resources.GetObject("pbCurrentDat.Image"), System.Drawing.Image)
        Me.pbCurrentDat.Location = New System.Drawing.Point(144, 176)
        Me.pbCurrentDat.Size = New System.Drawing.Size(88, 32)
        Me.pbCurrentDat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'cmdvalue5
        '
        Me.cmdvalue5.Location = New System.Drawing.Point(8, 232)
        Me.cmdvalue5.Size = New System.Drawing.Size(88, 24)
        Me.cmdvalue5.Text = "Value5"
        '
        'lblCurrentLevel
        '
        Me.lblCurrentLevel.ForeColor = System.Drawing.Color.Green
        Me.lblCurrentLevel.Location = New System.Drawing.Point(0, 272)
        Me.lblCurrentLevel.Size = New System.Drawing.Size(120, 16)
        Me.lblCurrentLevel.Text = "Current Level:"
        '
        'pbPreferences
        '
        Me.pbPreferences.Image = CType(resources.GetObject("pbPreferences.Image"), System.Drawing.Image)
        Me.pbPreferences.Location = New System.Drawing.Point(112, 272)
        Me.pbPreferences.Size = New System.Drawing.Size(80, 16)
        '
        'pbSupport
        '
        Me.pbSupport.Image = CType(resources.GetObject("pbSupport.Image"), System.Drawing.Image)
        Me.pbSupport.Location = New System.Drawing.Point(184, 272)
        Me.pbSupport.Size = New System.Drawing.Size(56, 16)
        Me.pbSupport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'timloadvalues
        '
        Me.timloadvalues.Enabled = False
        Me.timloadvalues.Interval = 1000
        '
        'frmMain
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.pbSupport)
        Me.Controls.Add(Me.pbPreferences)
        Me.Controls.Add(Me.lblCurrentLevel)
        Me.Controls.Add(Me.cmdvalue5)
        Me.Controls.Add(Me.pbCurrentDat)
        Me.Controls.Add(Me.pbHistory)
        Me.Controls.Add(Me.pbEndDay)
        Me.Controls.Add(Me.cmdCustomInput)
        Me.Controls.Add(Me.cmdValue4)
        Me.Controls.Add(Me.cmdValue3)
        Me.Controls.Add(Me.cmdValue2)
        Me.Controls.Add(Me.cmdValue1)
        Me.Controls.Add(Me.pbMyCafLogo)
        Me.Text = "MyCaf 2.0 Standard"

    End Sub

End Class
