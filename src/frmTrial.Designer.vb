Partial Public Class frmTrial
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents cmdRegister As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDays = New System.Windows.Forms.Label
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.lblSerial = New System.Windows.Forms.Label
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.cmdRegister = New System.Windows.Forms.Button
        '
        'lblDays
        '
        Me.lblDays.Location = New System.Drawing.Point(8, 8)
        Me.lblDays.Size = New System.Drawing.Size(224, 48)
        '
        'cmdContinue
        '
        Me.cmdContinue.Enabled = False
        Me.cmdContinue.Location = New System.Drawing.Point(48, 64)
        Me.cmdContinue.Size = New System.Drawing.Size(144, 24)
        Me.cmdContinue.Text = "Continue Trial"
        '
        'lblSerial
        '
        Me.lblSerial.Location = New System.Drawing.Point(8, 112)
        Me.lblSerial.Size = New System.Drawing.Size(224, 16)
        Me.lblSerial.Text = "Serial:"
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(8, 128)
        Me.txtSerial.Size = New System.Drawing.Size(224, 21)
        '
        'cmdRegister
        '
        Me.cmdRegister.Location = New System.Drawing.Point(48, 160)
        Me.cmdRegister.Size = New System.Drawing.Size(144, 24)
        Me.cmdRegister.Text = "Register"
        '
        'frmTrial
        '
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.txtSerial)
        Me.Controls.Add(Me.lblSerial)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.lblDays)
        Me.Text = "MyCaf 2.0 Trial"

    End Sub

End Class
