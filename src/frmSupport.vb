''' <summary>
''' Opens the About and Update windows from their buttons; each click makes a new window that does
''' not block, so repeated clicks open further copies.
''' </summary>
Public Class frmSupport

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        Dim about As New frmAbout
        about.Show()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim update As New frmUpdate
        update.Show()
    End Sub
End Class
