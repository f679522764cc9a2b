Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pbAbout As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.pbAbout = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pbAbout.Image = CType(resources.GetObject("pbAbout.Image"), System.Drawing.Image)
        Me.pbAbout.Size = New System.Drawing.Size(240, 96)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.IndianRed
        Me.Label1.Location = New System.Drawing.Point(0, 96)
        Me.Label1.Size = New System.Drawing.Size(232, 32)
        Me.Label1.Text = "The CORE Prompt can be accessed by tapping and holding on the main screen logo."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.Location = New System.Drawing.Point(8, 128)
        Me.Label2.Size = New System.Drawing.Size(216, 16)
        Me.Label2.Text = "Product: MyCaf 2.0 Standard Edition"
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 144)
        Me.Label3.Size = New System.Drawing.Size(216, 16)
        Me.Label3.Text = "Version: 2.0.1 Final"
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Size = New System.Drawing.Size(216, 16)
        Me.Label4.Text = "Core Version: 1.3"
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(8, 176)
        Me.Label5.Size = New System.Drawing.Size(216, 16)
        Me.Label5.Text = "ZincUpdate Version: 2.2"
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(8, 192)
        Me.Label6.Size = New System.Drawing.Size(216, 16)
        Me.Label6.Text = "Licence: Personal Use"
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(9, 208)
        Me.Label7.Size = New System.Drawing.Size(216, 16)
        Me.Label7.Text = "Data Type: DOC/LUDF/SUDF"
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 224)
        Me.Label8.Size = New System.Drawing.Size(216, 16)
        Me.Label8.Text = "MyCaf Database Version: 1.1"
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(8, 240)
        Me.Label9.Size = New System.Drawing.Size(216, 32)
        Me.Label9.Text = "Developed for: Pocket PC 2002/2003 && Smartphone 2003."
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(8, 272)
        Me.Label10.Size = New System.Drawing.Size(216, 32)
        Me.Label10.Text = "Frameworks: .NET Compact Framework (Compact) && OpenNETCF - By using this progra" & _
        "m you agree to both of the frameworks terms and conditions."
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(8, 304)
        Me.Label11.Size = New System.Drawing.Size(216, 16)
        Me.Label11.Text = "By using this program you agree to the BrideTix Terms and Conditions"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(234, 328)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pbAbout)
        Me.MinimizeBox = False
        Me.Text = "About"

    End Sub

End Class
