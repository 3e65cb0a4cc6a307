Imports Newtonsoft.Json
Imports System.Text.RegularExpressions
Imports System.Net.Sockets
Imports System.IO
''' <summary>
''' Startup form: a timer tick asks the registration service about this machine's hardware address,
''' kept in macGetLocal. A negative answer reveals the registration group. There the register and
''' trial buttons validate the input, submit it with the same address and open Form1 when the
''' service accepts it.
''' </summary>
Public Class StartFrom
    ''' <summary>
    ''' Opens the link's own text with the shell's default handler, so the shown address is the
    ''' target.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    ''' <summary>
    ''' Gates the service query in the tick and then holds the service's last answer; btnLoad sets
    ''' it back to True to force a new query.
    ''' </summary>
    Dim isCheck As Boolean = True
    ''' <summary>
    ''' Filled by the tick and reused by the register and trial requests, so the tick must run
    ''' before those requests carry an address.
    ''' </summary>
    Dim macGetLocal As String = String.Empty
    ''' <summary>
    ''' Sends a GET request, parses the body as JSON and returns its "requets" field as a Boolean. A
    ''' failure in the request, the parse or the conversion is written to the console and returned
    ''' as False, so callers cannot tell "not registered" from "unreachable".
    ''' </summary>
    Private Function GetJsonData(strUrl As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim hr As System.Net.WebRequest = System.Net.WebRequest.Create(strUrl)
            Dim hres As System.Net.WebResponse = hr.GetResponse()
            Dim sRead As New StreamReader(hres.GetResponseStream())
            Dim jsonData As Object = JsonConvert.DeserializeObject(sRead.ReadToEnd())
            result = jsonData("requets")
            sRead.Close()
            hres.Close()
            Return result
        Catch ex As Exception
            Console.Out.WriteLine(ex.ToString())
            Return False
        End Try
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            Dim arrInterface As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim i As Integer = 0
            While i < arrInterface.Length
                ' Takes the first interface whose address text is not empty; an interface with no
                ' hardware address gives an empty string and is skipped.
                If Not String.IsNullOrEmpty(arrInterface(i).GetPhysicalAddress().ToString()) Then
                    macGetLocal = arrInterface(i).GetPhysicalAddress().ToString()
                    Exit While
                End If
                i += 1
            End While
            ' Queries only while isCheck is True; the answer overwrites it, so False leaves the
            ' registration group on screen.
            If isCheck = True Then
                isCheck = GetJsonData(String.Format("{0}/service/email/{1}", ConfigurationManager.AppSettings("ServiceUrl"), macGetLocal))
                If isCheck = False Then
                    gbDangKy.Visible = True
                    lbState.Text = "Bạn chưa đăng ký dùng chương trình này"
                Else
                    Dim start As New Form1()
                    start.Show()
                    Me.Hide()
                End If
            End If
        Catch ex As Exception
            ' Any exception here, such as one from listing interfaces, also falls back to showing
            ' the registration group.
            gbDangKy.Visible = True
        End Try
        ' Disposing the timer makes this check run once, one 3000 ms interval after the timer
        ' starts.
        Timer1.Dispose()
    End Sub

    Private Function isEmail(ByVal emailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Connects to the mail server set as MailServer and MailPort in the settings and reads one
    ''' reply line after connecting and after each of HELO, MAIL FROM and RCPT TO. The RCPT TO
    ''' reply decides the result.
    ''' </summary>
    Private Function verifyEmail(ByVal emailAddress As String) As Boolean
        Dim mxserver As String = ConfigurationManager.AppSettings("MailServer")
        Dim port As Integer = ConfigurationManager.AppSettings("MailPort")
        Dim ret As Boolean = False
        Try
            Dim client As TcpClient = New TcpClient(mxserver, port)
            Dim CRLF As String = vbCr & vbLf
            Dim response As String = ""
            Dim outputBuffer As Byte()
            Dim networkStream = client.GetStream()
            Dim reader As StreamReader = New StreamReader(networkStream)

            ' read first response line
            response = reader.ReadLine() & vbCr & vbLf

            ' HELO
            outputBuffer = BytesFromString("HELO client" & vbCr & vbLf)
            networkStream.Write(outputBuffer, 0, outputBuffer.Length)

            ' read second response line
            response += reader.ReadLine() & vbCr & vbLf

            ' MAIL FROM
            outputBuffer = BytesFromString("MAIL FROM:<sender@mail.example>" & vbCr & vbLf)
            networkStream.Write(outputBuffer, 0, outputBuffer.Length)

            ' read third response line
            response += reader.ReadLine() & vbCr & vbLf

            ' RCPT TO
            outputBuffer = BytesFromString("RCPT TO:<" & emailAddress & ">" & vbCr & vbLf)
            networkStream.Write(outputBuffer, 0, outputBuffer.Length)

            ' read fourth response line
            Dim rcptLine As String = reader.ReadLine()
            response += rcptLine & vbCr & vbLf

            Console.Out.WriteLine(response)

            ' Only a 550 reply means the address does not exist; any other code, such as 250 or a
            ' 4xx deferral, returns True. A missing or shorter reply line throws, and the catch
            ' returns False.
            If (rcptLine.Substring(0, 3) = "550") Then
                ret = False
            Else
                ret = True
            End If

            ' quit command
            outputBuffer = BytesFromString("QUIT" & CRLF)
            networkStream.Write(outputBuffer, 0, outputBuffer.Length)

            client.Close()

            Return ret
        Catch ex As Exception
            Console.Out.WriteLine(ex.ToString())
            Return False
        End Try
    End Function

    Private Function BytesFromString(ByVal v As String) As Byte()
        ' ASCII encoding turns non-ASCII characters into '?' bytes before they are sent.
        Return System.Text.Encoding.ASCII.GetBytes(v)
    End Function

    ''' <summary>
    ''' Checks the name, then the phone, then the email, and stops at the first failure with a
    ''' message and focus on that box. The email passes only if both the pattern and the server
    ''' probe succeed, so validation needs network access.
    ''' </summary>
    Private Function checkValidate() As Boolean
        Try
            If String.IsNullOrEmpty(txtHoTen.Text.Trim()) Then
                MessageBox.Show("Bạn chưa nhập Họ tên!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtHoTen.Focus()
                Return False
            End If
            If String.IsNullOrEmpty(txtPhone.Text.Trim()) Then
                MessageBox.Show("Bạn chưa nhập số điện thoại!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPhone.Focus()
                Return False
            End If

            Try
                ' "0912345678" parses to 912345678 and passes, and "123456" is below 1000000 and
                ' fails. Text such as "09-123" throws and gets the same message; parsing follows
                ' the current culture.
                If Single.Parse(txtPhone.Text) < 1000000 Then ' 7 chữ số
                    MessageBox.Show("Không phải số điện thoại!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtPhone.Focus()
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("Không phải số điện thoại!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPhone.Focus()
                Return False
            End Try

            If String.IsNullOrEmpty(txtEmail.Text.Trim()) Then
                MessageBox.Show("Bạn chưa nhập email liên hệ!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtEmail.Focus()
                Return False
            End If
            If isEmail(txtEmail.Text.Trim()) Then
                If (verifyEmail(txtEmail.Text.Trim())) Then
                    Return True
                Else
                    MessageBox.Show("Email không tồn tại!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEmail.Focus()
                    Return False
                End If
            Else
                MessageBox.Show("Sai định dạng email!", "Lỗi nhập dữ liệu", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtEmail.Focus()
                Return False
            End If
        Catch ex As Exception
            ' Any other exception fails validation without a message.
            Return False
        End Try
    End Function

    Private Sub btnDangKy_Click(sender As Object, e As EventArgs) Handles btnDangKy.Click
        Try
            If Not checkValidate() Then
                Return
            End If
            ' The register button sends state 2 and the trial button sends state 3. The address,
            ' name, phone and email are URL-escaped so spaces and symbols survive the query
            ' string.
            isCheck = GetJsonData(String.Format("{6}/service/addmail/{0}?state={1}&user={2}&name={3}&phone={4}&email={5}",
                                                Uri.EscapeDataString(macGetLocal), 2, "demo_user", Uri.EscapeDataString(txtHoTen.Text.Trim()), Uri.EscapeDataString(txtPhone.Text.Trim()), Uri.EscapeDataString(txtEmail.Text.Trim()), ConfigurationManager.AppSettings("ServiceUrl")))
            ' A False answer leaves the form as it is and shows no message.
            If isCheck Then
                lbState.Text = "Đã đăng ký thành công!"
                Dim start As New Form1()
                start.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            ' GetJsonData already turns network errors into False, so this text appears only for
            ' exceptions from the other steps.
            lbState.Text = "Có lỗi xảy ra! Vui lòng kiểm tra kết nối internet ..."
        End Try
    End Sub

    Private Sub btnDungThu_Click(sender As Object, e As EventArgs) Handles btnDungThu.Click
        Try
            If Not checkValidate() Then
                Return
            End If
            ' Same request as registration except for state 3.
            isCheck = GetJsonData(String.Format("{6}/service/addmail/{0}?state={1}&user={2}&name={3}&phone={4}&email={5}",
                                                Uri.EscapeDataString(macGetLocal), 3, "demo_user", Uri.EscapeDataString(txtHoTen.Text.Trim()), Uri.EscapeDataString(txtPhone.Text.Trim()), Uri.EscapeDataString(txtEmail.Text.Trim()), ConfigurationManager.AppSettings("ServiceUrl")))
            If isCheck Then
                lbState.Text = "Đã đăng ký thành công!"
                Dim start As New Form1()
                start.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            lbState.Text = "Có lỗi xảy ra! Vui lòng kiểm tra kết nối internet ..."
        End Try
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        ' Setting isCheck back to True lets the next tick query the service again.
        isCheck = True
        Timer1.Start()
    End Sub


End Class
