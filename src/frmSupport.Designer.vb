Partial Public Class frmSupport
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(24, 8)
        Me.cmdAbout.Size = New System.Drawing.Size(192, 24)
        Me.cmdAbout.Text = "About MyCaf 2.0"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(24, 40)
        Me.cmdUpdate.Size = New System.Drawing.Size(192, 24)
        Me.cmdUpdate.Text = "Check For Updates"
        '
        'frmSupport
        '
        Me.ClientSize = New System.Drawing.Size(240, 72)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAbout)
        Me.Text = "Support"

    End Sub

End Class
