' A small form that loads a fixed page into its embedded browser when asked, shows the page title
' in a label, and hides itself when closed.
Imports OpenNETCF
Imports OpenNETCF.Windows.Forms
Partial Public Class frmUpdate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser1.Navigate("http://www.bridetix.example/mcu.htm")
    End Sub

    Private Sub timUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timUpdate.Tick
        ' The title is copied on each timer tick rather than when navigation finishes, so the
        ' label lags the loaded page until the next tick.
        Label3.Text = WebBrowser1.DocumentTitle
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
