''' <summary>
''' Runs Form1 with its handlers live. One test clicks the image button and cancels the SettingImage
''' dialog that WithModal catches. The other closes Form1 from a timer inside Application.Run and
''' checks that the closing, not the guard, ended the message loop.
''' </summary>
Public Class Form1Tests
    <Test>
    Public Sub ImageButtonOpensSettingImageAndCancelAddsNothing()
        Using main As New Form1()
            main.Show()
            Dim dialog As SettingImage = Nothing
            ' Were the OK branch taken, adding to the engine-less document would throw here.
            StandIns.WithModal(Sub() main.btnImage.PerformClick(),
                               Sub(open)
                                   dialog = open
                                   dialog.btnCancel.PerformClick()
                               End Sub)
            Assert.AreEqual(DialogResult.Cancel, dialog.DialogResult)
            Assert.IsFalse(dialog.Visible)
        End Using
    End Sub

    <Test>
    Public Sub ClosingForm1EndsTheProgram()
        ' Starts True and only the guard's tick clears it, so the assertion fails just when ten
        ' seconds pass with the loop still running.
        Dim ended As Boolean = True
        Using main As New Form1(), closer As New System.Windows.Forms.Timer(), guard As New System.Windows.Forms.Timer() With {.Interval = 10000}
            AddHandler closer.Tick, Sub() main.Close()
            ' Ends the message loop if closing Form1 did not.
            AddHandler guard.Tick,
                Sub()
                    ended = False
                    Application.ExitThread()
                End Sub
            main.Show()
            closer.Start()
            guard.Start()
            Application.Run()
        End Using
        Assert.IsTrue(ended)
    End Sub
End Class
