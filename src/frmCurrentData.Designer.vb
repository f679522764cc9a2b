Partial Public Class frmCurrentData
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCurrentData As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCurrentData = New System.Windows.Forms.TextBox
        '
        'txtCurrentData
        '
        Me.txtCurrentData.Location = New System.Drawing.Point(8, 8)
        Me.txtCurrentData.Multiline = True
        Me.txtCurrentData.ReadOnly = True
        Me.txtCurrentData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCurrentData.Size = New System.Drawing.Size(224, 272)
        '
        'frmCurrentData
        '
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.txtCurrentData)
        Me.Text = "Current Data"

    End Sub

End Class
