''' <summary>
''' Checks Form1.CheckUpdate against a small HTTP server on the loopback address, pointing the
''' UpdateUrl setting at it. The server answers /save-editor/version with whatever Text holds and
''' counts those requests, so the offered version can change between calls. A newer version makes
''' CheckUpdate ask one question, and an equal version asks nothing. A path the server answers with
''' 404 ends without a message. Finally restores the setting so other tests keep the real URL.
''' </summary>
Public Class UpdateTests
    ''' <summary>Serves one text at a free address on 127.0.0.1 and counts the requests.</summary>
    Private Class VersionServer
        Implements IDisposable
        Public ReadOnly Listener As New HttpListener()
        Public ReadOnly Url As String
        Public Text As String
        Public Requests As Integer

        Sub New()
            ' Binding to port 0 lets the system pick a free port, which is read and then released
            ' for the HttpListener prefix.
            Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/save-editor/"
            probe.Stop()
            Listener.Prefixes.Add(Url)
            Listener.Start()
            Listener.BeginGetContext(AddressOf Serve, Nothing)
        End Sub

        Private Sub Serve(result As IAsyncResult)
            Dim context As HttpListenerContext
            Try
                ' EndGetContext throws once Dispose has closed the listener, which ends the chain
                ' of callbacks.
                context = Listener.EndGetContext(result)
            Catch ex As Exception
                Return
            End Try
            ' Arming the next receive first keeps the server accepting while this request is
            ' answered.
            Listener.BeginGetContext(AddressOf Serve, Nothing)
            If context.Request.Url.AbsolutePath = "/save-editor/version" Then
                ' Serve runs on a thread-pool thread, so the count is raised atomically.
                Threading.Interlocked.Increment(Requests)
                Dim body As Byte() = System.Text.Encoding.ASCII.GetBytes(Text)
                context.Response.OutputStream.Write(body, 0, body.Length)
            Else
                ' Any other path, such as the missing one, gets 404 and is not counted.
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            Listener.Close()
        End Sub
    End Class

    <Fact>
    Sub UpdateCheckAsksOnlyWhenTheServerHasAnotherVersion()
        Dim settings = NSMBUD_SE.My.MySettings.Default
        Dim saved As String = settings.UpdateUrl
        Using server As New VersionServer(), form As New Form1()
            Try
                settings("UpdateUrl") = server.Url & "version"
                server.Text = "1.3.0.0"
                Dim asked As List(Of String) = Answer(DialogResult.No, AddressOf form.CheckUpdate)
                Assert.Equal({"There is a new version available. Do you want to visit GitHub?"}, asked)

                ' The program's ProductVersion is its informational version, with no suffix.
                Dim version = GetType(Form1).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False)
                Assert.Equal("1.2.0.0", CType(version(0), Reflection.AssemblyInformationalVersionAttribute).InformationalVersion)
                server.Text = "1.2.0.0"
                Assert.Empty(Answer(DialogResult.No, AddressOf form.CheckUpdate))
                ' Only the two version requests are counted.
                Assert.Equal(2, server.Requests)

                ' A failed request ends silently.
                settings("UpdateUrl") = server.Url & "missing"
                Assert.Empty(Answer(DialogResult.No, AddressOf form.CheckUpdate))
            Finally
                settings("UpdateUrl") = saved
            End Try
        End Using
    End Sub
End Class
