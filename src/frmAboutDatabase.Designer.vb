Partial Public Class frmAboutDatabase
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDatabase = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        '
        'lblDatabase
        '
        Me.lblDatabase.Location = New System.Drawing.Point(8, 8)
        Me.lblDatabase.Size = New System.Drawing.Size(224, 16)
        Me.lblDatabase.Text = "MyCaf Database"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(8, 32)
        Me.lblVersion.Size = New System.Drawing.Size(224, 32)
        '
        'frmAboutDatabase
        '
        Me.ClientSize = New System.Drawing.Size(240, 72)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblDatabase)
        Me.Text = "About Database"

    End Sub

End Class
