' Stand-in for the mail server that StartFrom asks whether an email address exists. It speaks the
' SMTP that StartFrom speaks: a greeting, then HELO, MAIL FROM, RCPT TO and QUIT. RCPT TO is
' answered 250 for an address in its mailbox list and 550 for any other. It listens on 127.0.0.1
' only and serves one client at a time.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module MailServer
    Public Sub Start(port As Integer, mailboxes As String())
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New Thread(
            Sub()
                While True
                    Using client As TcpClient = listener.AcceptTcpClient()
                        Try
                            Converse(New StreamReader(client.GetStream()), New StreamWriter(client.GetStream()) With {.NewLine = vbCrLf, .AutoFlush = True}, mailboxes)
                        Catch ex As IOException
                            ' The client went away before QUIT was answered.
                        End Try
                    End Using
                End While
            End Sub)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Converse(reader As TextReader, writer As TextWriter, mailboxes As String())
        writer.WriteLine("220 127.0.0.1 ready")
        Dim line As String = reader.ReadLine()
        While line IsNot Nothing
            Dim command As String = line.ToUpperInvariant()
            If command.StartsWith("QUIT") Then
                writer.WriteLine("221 Bye")
                Return
            ElseIf command.StartsWith("RCPT TO:") Then
                Dim address As String = line.Substring(8).Trim().Trim("<"c, ">"c)
                writer.WriteLine(If(mailboxes.Contains(address, StringComparer.OrdinalIgnoreCase), "250 OK", "550 No such user here"))
            ElseIf command.StartsWith("HELO ") OrElse command.StartsWith("MAIL FROM:") Then
                writer.WriteLine("250 OK")
            Else
                writer.WriteLine("502 Command not implemented")
            End If
            line = reader.ReadLine()
        End While
    End Sub
End Module
