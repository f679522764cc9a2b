Public Class frmCurrentData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        txtCurrentData.Text = layercurrentdata.getcurrentdatainfo()
    End Sub

End Class
