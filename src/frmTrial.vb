Public Class frmTrial

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' 1 to 10 days left let the user go on to the main window; 100 means the trial is over and
    ''' only registering is left.
    ''' </summary>
    Private Sub frmTrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim days As Integer = layertrial.two_getcurrentday()
        Select Case days
            Case 1 To 10
                lblDays.Text = days & " days left in the trial."
                cmdContinue.Enabled = True
            Case 100
                lblDays.Text = "The trial is over. Enter a serial to go on using MyCaf 2.0."
        End Select
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        Dim main As New frmMain()
        main.Show()
        Me.Close()
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        layerserial.writeserial(txtSerial.Text)
    End Sub
End Class
