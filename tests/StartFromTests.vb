Imports System.Reflection

''' <summary>
''' StartFrom against the stand-ins: each test starts after the first tick, when the registration
''' service has refused this machine and the registration group is shown.
''' </summary>
Public Class StartFromTests
    Private form As StartFrom

    <SetUp>
    Public Sub ShowUntilFirstTick()
        ' The log is shared by every test, and clearing it makes RequestLines start with this
        ' form's own requests, which the tests index from 0.
        StandIns.Requests.GetStringBuilder().Clear()
        form = New StartFrom()
        form.Show()
        StandIns.WaitFor(Function() form.gbDangKy.Visible)
    End Sub

    <TearDown>
    Public Sub CloseForm()
        form.Dispose()
    End Sub

    <Test>
    Public Sub TickShowsRegistrationWhenServiceRefuses()
        Assert.AreEqual("Bạn chưa đăng ký dùng chương trình này", form.lbState.Text)
        ' Single also proves that no second request was sent before the group appeared.
        StringAssert.StartsWith("/service/email/", StandIns.RequestLines().Single())
    End Sub

    <TestCase(2)>
    <TestCase(3)>
    Public Sub RegisterAndTrialSendTheFormWithTheirState(state As Integer)
        ' The text after /service/email/ in the first request is reused as mac, so the expected
        ' address needs no knowledge of how the form builds it.
        Dim mac As String = StandIns.RequestLines()(0).Substring("/service/email/".Length)
        ' The expected query holds this name without its outer spaces, with its non-ASCII letters
        ' as UTF-8 percent escapes, spaces as %20 and the email's @ as %40.
        form.txtHoTen.Text = " Nguyễn Văn A "
        form.txtPhone.Text = "0912345678"
        form.txtEmail.Text = "khach@mail.example"
        Dim button As Button = If(state = 2, form.btnDangKy, form.btnDungThu)
        ' No wait follows, so the request must already be in the log when the click returns.
        button.PerformClick()
        Assert.AreEqual(String.Format("/service/addmail/{0}?state={1}&user=demo_user&name=Nguy%E1%BB%85n%20V%C4%83n%20A&phone=0912345678&email=khach%40mail.example", mac, state),
                        StandIns.RequestLines()(1))
        Assert.IsTrue(form.Visible)
    End Sub

    <Test>
    Public Sub ReloadMakesTheNextTickAskAgain()
        form.btnLoad.PerformClick()
        StandIns.WaitFor(Function() StandIns.RequestLines().Length = 2)
        StringAssert.StartsWith("/service/email/", StandIns.RequestLines()(1))
    End Sub

    <Test>
    Public Sub HelpLinkStartsItsText()
        ' Mono 6.8 gives up on a URL once it has found xdg-open, but first it looks for the text
        ' itself as a program on PATH: a script at that place stands for the desktop's opener and
        ' records the name it was started by.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim opener As String = Path.Combine(folder, form.LinkLabel1.Text)
        Dim opened As String = Path.Combine(folder, "opened")
        ' The link text may contain slashes, which Path.Combine turns into subfolders, so the
        ' script's own folder is created rather than just the temporary one.
        Directory.CreateDirectory(Path.GetDirectoryName(opener))
        ' The script writes the name it was started by to a .part file and then renames it, so the
        ' wait below never reads a half-written file.
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$0"" > " & opened & ".part && mv " & opened & ".part " & opened & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            ' OnLinkClicked is not public, so it is invoked by reflection with the first link,
            ' raising it as a click would.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.LinkLabel1, {New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0))})
            StandIns.WaitFor(Function() File.Exists(opened))
            ' EndsWith is used because $0 holds the full path under the temporary folder.
            StringAssert.EndsWith(form.LinkLabel1.Text, File.ReadAllText(opened).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Test>
    Public Sub ValidationStopsAtEachFaultWithItsOwnMessageAndSendsNothing()
        ' Each row is name, phone, email and the expected message, with one wrong field per row.
        ' The last email is well formed but missing from the mail server's list, so RCPT TO gets
        ' 550.
        For Each row As String() In {
                New String() {"", "0912345678", "khach@mail.example", "Bạn chưa nhập Họ tên!"},
                New String() {"Nguyễn Văn A", "", "khach@mail.example", "Bạn chưa nhập số điện thoại!"},
                New String() {"Nguyễn Văn A", "123456", "khach@mail.example", "Không phải số điện thoại!"},
                New String() {"Nguyễn Văn A", "09-123", "khach@mail.example", "Không phải số điện thoại!"},
                New String() {"Nguyễn Văn A", "0912345678", "", "Bạn chưa nhập email liên hệ!"},
                New String() {"Nguyễn Văn A", "0912345678", "khach@", "Sai định dạng email!"},
                New String() {"Nguyễn Văn A", "0912345678", "ai@mail.example", "Email không tồn tại!"}}
            form.txtHoTen.Text = row(0)
            form.txtPhone.Text = row(1)
            form.txtEmail.Text = row(2)
            Dim shown As String = Nothing
            ' Mono's message box keeps its text in this field.
            StandIns.WithModal(Sub() form.btnDangKy.PerformClick(),
                               Sub(box) shown = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
            Assert.AreEqual(row(3), shown, String.Join(" | ", row))
        Next
        ' Only the first tick's request is logged, so no failing row reached the service.
        Assert.AreEqual(1, StandIns.RequestLines().Length)
    End Sub
End Class
