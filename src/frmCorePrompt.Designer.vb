Partial Public Class frmCorePrompt
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCommand As System.Windows.Forms.TextBox
    Friend WithEvents cmdEnter As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCommand = New System.Windows.Forms.TextBox
        Me.cmdEnter = New System.Windows.Forms.Button
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(8, 8)
        Me.txtCommand.Size = New System.Drawing.Size(224, 21)
        '
        'cmdEnter
        '
        Me.cmdEnter.Location = New System.Drawing.Point(48, 40)
        Me.cmdEnter.Size = New System.Drawing.Size(144, 24)
        Me.cmdEnter.Text = "Enter"
        '
        'frmCorePrompt
        '
        Me.ClientSize = New System.Drawing.Size(240, 72)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.txtCommand)
        Me.Text = "CORE PROMPT"

    End Sub

End Class
