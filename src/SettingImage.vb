Public Class SettingImage
    ''' <summary>
    ''' Holds the preview's img element; callers read it after the dialog returns DialogResult.OK,
    ''' when btnOk_Click has set it to the document's first image.
    ''' </summary>
    Public elementImage As HtmlElement
    Private Sub btnGetUrl_Click(sender As Object, e As EventArgs) Handles btnGetUrl.Click
        Try
            ' Emptying the body first leaves at most one image, so Images(0) in the OK and size
            ' handlers is always the one just built.
            contentMail.Document.Body.InnerHtml = Nothing
            elementImage = contentMail.Document.CreateElement("img")
            ' Width and height come from the text boxes now; later edits reach the preview through
            ' the TextChanged handlers.
            elementImage.SetAttribute("src", txtPath.Text.Trim())
            elementImage.SetAttribute("width", txtWidth.Text.Trim())
            elementImage.SetAttribute("height", txtHeight.Text.Trim())
            contentMail.Document.Body.AppendChild(elementImage)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Lỗi thao tác", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnGetFile_Click(sender As Object, e As EventArgs) Handles btnGetFile.Click
        Try
            OpenFileDialog1.Filter = "Image File|*.jpg;*.png;*.gif;*.bmp"
            ' The preview and txtPath change only when the user confirms a file, so cancelling the
            ' file picker keeps the previous image.
            If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                contentMail.Document.Body.InnerHtml = Nothing
                elementImage = contentMail.Document.CreateElement("img")
                elementImage.SetAttribute("src", OpenFileDialog1.FileName)
                elementImage.SetAttribute("width", txtWidth.Text.Trim())
                elementImage.SetAttribute("height", txtHeight.Text.Trim())
                contentMail.Document.Body.AppendChild(elementImage)
                txtPath.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            MessageBox.Show(ex.Message, "Lỗi thao tác", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' A count of zero means neither load button has built an image, so the dialog stays open.
        If contentMail.Document.Images.Count > 0 Then
            elementImage = contentMail.Document.Images(0)
            DialogResult = DialogResult.OK
            Close()
        Else
            MessageBox.Show("Bạn chưa chọn hình ảnh nào!!!", "Lỗi thao tác", MessageBoxButtons.OK)
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtWidth_TextChanged(sender As Object, e As EventArgs) Handles txtWidth.TextChanged
        Try
            ' With no image yet, Images(0) throws and the catch ignores it; typing "400" then only
            ' takes effect when the next image is built.
            contentMail.Document.Images(0).SetAttribute("width", txtWidth.Text.Trim)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtHeight_TextChanged(sender As Object, e As EventArgs) Handles txtHeight.TextChanged
        Try
            contentMail.Document.Images(0).SetAttribute("height", txtHeight.Text.Trim)
        Catch ex As Exception

        End Try

    End Sub
End Class
