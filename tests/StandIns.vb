Imports System.Configuration
Imports System.Threading
Imports Stubs

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' Starts the stand-ins in stubs/ on the loopback ports that this assembly's settings name, and
''' holds what the tests share: the registration service's request log and the waits.
''' </summary>
<SetUpFixture>
Public Class StandIns
    Public Shared ReadOnly Requests As New StringWriter()

    <OneTimeSetUp>
    Public Sub Start()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        RegistrationService.Start(New Uri(ConfigurationManager.AppSettings("ServiceUrl")).Port, TextWriter.Synchronized(Requests))
        MailServer.Start(ConfigurationManager.AppSettings("MailPort"), {"khach@mail.example"})
    End Sub

    ''' <summary>The request lines the registration service stand-in has logged.</summary>
    Public Shared Function RequestLines() As String()
        Return Requests.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Runs the message loop until the condition holds, failing after 15 s.</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(15)
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.IsTrue(condition(), "timed out")
    End Sub

    ''' <summary>
    ''' Runs action while a timer waits for the modal window it opens, hands that window to
    ''' onModal and then closes it, so that no run is left hanging on a modal window.
    ''' </summary>
    Public Shared Sub WithModal(action As Action, onModal As Action(Of Form))
        Using watcher As New System.Windows.Forms.Timer() With {.Interval = 100}
            AddHandler watcher.Tick,
                Sub()
                    Dim open As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                    If open IsNot Nothing Then
                        watcher.Stop()
                        Try
                            onModal(open)
                        Finally
                            open.Close()
                        End Try
                    End If
                End Sub
            watcher.Start()
            action()
        End Using
    End Sub
End Class
