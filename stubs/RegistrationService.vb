' Stand-in for the registration service, a licence server that cannot be had here. It always
' refuses: every request is answered {"requets": false}. It writes each request's path and query
' to its log, so that a run shows what arrived. It listens on 127.0.0.1 only.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Module RegistrationService
    Public Sub Start(port As Integer, log As TextWriter)
        Dim listener As New HttpListener()
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
        listener.Start()
        Dim worker As New Thread(
            Sub()
                While True
                    Dim context As HttpListenerContext = listener.GetContext()
                    log.WriteLine(context.Request.RawUrl)
                    Dim body As Byte() = Encoding.UTF8.GetBytes("{""requets"": false}")
                    context.Response.ContentType = "application/json"
                    context.Response.OutputStream.Write(body, 0, body.Length)
                    context.Response.Close()
                End While
            End Sub)
        worker.IsBackground = True
        worker.Start()
    End Sub
End Module
