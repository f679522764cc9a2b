Public Class frmCorePrompt

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        ' core.prompt reads neither the hash nor the parameters.
        core.prompt("", txtCommand.Text, "")
    End Sub
End Class
