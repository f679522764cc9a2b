''' <summary>
''' Checks that the update window shows the title of the page it fetches, with a local listener on a
''' free port acting as the HTTP proxy.
''' </summary>
Public Class UpdateTests

    <Fact()>
    Sub CheckForUpdatesShowsThePageTitle()
        Reset()
        ' A proxy on this machine answers for the update site with a page of its own.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Dim asked As String = Nothing
        server.BeginAcceptTcpClient(Sub(result)
                                        Using client = server.EndAcceptTcpClient(result), stream = client.GetStream(), reader As New StreamReader(stream), writer As New StreamWriter(stream)
                                            asked = reader.ReadLine()
                                            ' Headers are skipped up to the blank line before the
                                            ' fixed page is sent.
                                            While reader.ReadLine() <> ""
                                            End While
                                            writer.Write("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & vbCrLf & "<html><head><title>MyCaf 2.0 is up to date</title></head></html>")
                                        End Using
                                    End Sub, Nothing)
        Dim proxy = Net.WebRequest.DefaultWebProxy
        ' Through a proxy the request line carries the full address, which is what the assertion
        ' on asked checks.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & CType(server.LocalEndpoint, Net.IPEndPoint).Port & "/")
        Try
            Dim update As New frmUpdate
            update.Show()
            update.Button1.PerformClick()
            Assert.True(Pump(Function() update.Label3.Text = "MyCaf 2.0 is up to date"))
            Assert.Equal("GET http://www.bridetix.example/mcu.htm HTTP/1.1", asked)
        Finally
            ' The default proxy is restored even when an assertion fails.
            Net.WebRequest.DefaultWebProxy = proxy
            server.Stop()
        End Try
    End Sub

End Class
