Partial Public Class frmCustomInput
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 8)
        Me.lblName.Size = New System.Drawing.Size(224, 16)
        Me.lblName.Text = "Drink:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(8, 24)
        Me.txtName.Size = New System.Drawing.Size(224, 21)
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(8, 56)
        Me.lblAmount.Size = New System.Drawing.Size(224, 16)
        Me.lblAmount.Text = "Caffeine (mg):"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(8, 72)
        Me.txtAmount.Size = New System.Drawing.Size(224, 21)
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(48, 104)
        Me.cmdAdd.Size = New System.Drawing.Size(144, 24)
        Me.cmdAdd.Text = "Add"
        '
        'frmCustomInput
        '
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Text = "Custom Input"

    End Sub

End Class
