''' <summary>
''' Main window, opened by StartFrom once the registration service accepts this machine. The image
''' button opens SettingImage and adds the image it returns to the mail content.
''' </summary>
Public Class Form1
    Private Sub btnImage_Click(sender As Object, e As EventArgs) Handles btnImage.Click
        Dim setting As New SettingImage()
        If setting.ShowDialog() = DialogResult.OK Then
            contentMail.Document.Body.InnerHtml += setting.elementImage.OuterHtml
        End If
    End Sub

    ''' <summary>
    ''' StartFrom is only hidden when this window opens, so closing it ends the program.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
