Partial Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents timUpdate As System.Windows.Forms.Timer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As OpenNETCF.Windows.Forms.WebBrowser
    Friend WithEvents Button2 As System.Windows.Forms.Button

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.WebBrowser1 = New OpenNETCF.Windows.Forms.WebBrowser
        Me.timUpdate = New System.Windows.Forms.Timer
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Size = New System.Drawing.Size(168, 16)
        Me.Label1.Text = "Welcome To ValnoLio 2.2"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Size = New System.Drawing.Size(216, 32)
        Me.Label2.Text = "The following files can be checked for updates:"
        '
        'ListBox1
        '
        Me.ListBox1.Enabled = False
        Me.ListBox1.Items.Add("Program:")
        Me.ListBox1.Items.Add("" & Chr(9) & "MyCaf 2.0 Final")
        Me.ListBox1.Items.Add("" & Chr(9) & "BrideTix Core 1.3")
        Me.ListBox1.Items.Add("Core Plugins:")
        Me.ListBox1.Items.Add("" & Chr(9) & "ValnoLio 2.2")
        Me.ListBox1.Items.Add("" & Chr(9) & "SecureEncrypt 1.0 Basic")
        Me.ListBox1.Items.Add("" & Chr(9) & "MyCaf Database 1.1")
        Me.ListBox1.Items.Add("" & Chr(9) & "")
        Me.ListBox1.Location = New System.Drawing.Point(8, 72)
        Me.ListBox1.Size = New System.Drawing.Size(216, 114)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 192)
        Me.Button1.Size = New System.Drawing.Size(176, 24)
        Me.Button1.Text = "Check For Updates"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 224)
        Me.Label3.Size = New System.Drawing.Size(224, 24)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(48, 256)
        Me.Button2.Size = New System.Drawing.Size(128, 24)
        Me.Button2.Text = "Close"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(16, 192)
        Me.WebBrowser1.Size = New System.Drawing.Size(224, 23)
        Me.WebBrowser1.Text = "WebBrowser1"
        Me.WebBrowser1.Url = Nothing
        Me.WebBrowser1.Visible = False
        '
        'timUpdate
        '
        Me.timUpdate.Enabled = True
        Me.timUpdate.Interval = 1000
        '
        'frmUpdate
        '
        Me.BackColor = System.Drawing.Color.DarkSalmon
        Me.ClientSize = New System.Drawing.Size(240, 288)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Text = "ValnoLio"

    End Sub

End Class
