' Starts both stand-ins for the README's start command: the registration service stand-in and the
' mail server stand-in, on 127.0.0.1. Arguments: the service's port, the mail server's port and
' the mailbox list file. Runs until the process is stopped.
Imports System.IO
Imports System.Threading

Module Program
    Sub Main(args As String())
        RegistrationService.Start(args(0), Console.Out)
        MailServer.Start(args(1), File.ReadAllLines(args(2)))
        Console.WriteLine("Registration service stand-in on 127.0.0.1:{0}, mail server stand-in on 127.0.0.1:{1}", args(0), args(1))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
