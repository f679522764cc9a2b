Public Class frmAboutDatabase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        lblVersion.Text = database.versioninfo()
    End Sub

End Class
