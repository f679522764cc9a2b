' Stand-in for OpenNETCF's WebBrowser, which no package registry serves. It keeps only what
' frmUpdate calls: Navigate loads the page over HTTP, and DocumentTitle is the page's <title> once
' the page has loaded. Nothing is drawn.
Namespace OpenNETCF.Windows.Forms
    Public Class WebBrowser
        Inherits System.Windows.Forms.Control

        Public Property Url As System.Uri
        Public ReadOnly Property DocumentTitle As String = ""

        Public Sub Navigate(ByVal url As String)
            Me.Url = New System.Uri(url)
            Dim client As New System.Net.WebClient
            AddHandler client.DownloadStringCompleted, AddressOf loaded
            client.DownloadStringAsync(Me.Url)
        End Sub

        Private Sub loaded(ByVal sender As Object, ByVal e As System.Net.DownloadStringCompletedEventArgs)
            If e.Error Is Nothing Then
                _DocumentTitle = System.Text.RegularExpressions.Regex.Match(e.Result, "<title>(.*?)</title>", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Singleline).Groups(1).Value.Trim()
            End If
        End Sub
    End Class
End Namespace
