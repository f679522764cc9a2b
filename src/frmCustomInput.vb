Public Class frmCustomInput

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Logs the drink the way the preset buttons of frmMain do, under any name and amount.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If IsNumeric(txtAmount.Text) = False Then
            core.criticalmessage("The amount must be a number.", "Custom Input")
            Exit Sub
        End If
        layercurrentcaflevel.addcurrentlevel(txtAmount.Text)
        Dim dataassembly As String
        dataassembly = txtName.Text & System.DateTime.Now & "(" & txtAmount.Text & ")"
        layercurrentdata.addcurrentdata(dataassembly)
        Me.Close()
    End Sub
End Class
