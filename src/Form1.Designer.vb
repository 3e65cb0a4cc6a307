<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnImage = New System.Windows.Forms.Button()
        Me.contentMail = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'btnImage
        '
        Me.btnImage.Location = New System.Drawing.Point(12, 12)
        Me.btnImage.Name = "btnImage"
        Me.btnImage.Size = New System.Drawing.Size(137, 23)
        Me.btnImage.TabIndex = 0
        Me.btnImage.Text = "Chèn hình ảnh"
        Me.btnImage.UseVisualStyleBackColor = True
        '
        'contentMail
        '
        Me.contentMail.Location = New System.Drawing.Point(12, 41)
        Me.contentMail.MinimumSize = New System.Drawing.Size(20, 20)
        Me.contentMail.Name = "contentMail"
        Me.contentMail.Size = New System.Drawing.Size(600, 400)
        Me.contentMail.TabIndex = 1
        Me.contentMail.Url = New System.Uri("", System.UriKind.Relative)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 453)
        Me.Controls.Add(Me.contentMail)
        Me.Controls.Add(Me.btnImage)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send mail marketing"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnImage As System.Windows.Forms.Button
    Friend WithEvents contentMail As System.Windows.Forms.WebBrowser
End Class
