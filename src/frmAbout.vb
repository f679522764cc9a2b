Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub lblCorePrompt_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblCorePrompt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Opens the prompt modeless, so the about screen stays open underneath it.
        Dim f As New frmCorePrompt
        f.Show()

    End Sub

End Class
