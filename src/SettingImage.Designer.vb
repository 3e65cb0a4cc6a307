<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingImage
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingImage))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.btnGetUrl = New System.Windows.Forms.Button()
        Me.btnGetFile = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.contentMail = New System.Windows.Forms.WebBrowser()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Hình ảnh :"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(74, 15)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(291, 20)
        Me.txtPath.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPath, "Đưỡng dẫn đến ảnh hoặc link ảnh trên website")
        '
        'btnGetUrl
        '
        Me.btnGetUrl.Location = New System.Drawing.Point(371, 13)
        Me.btnGetUrl.Name = "btnGetUrl"
        Me.btnGetUrl.Size = New System.Drawing.Size(67, 23)
        Me.btnGetUrl.TabIndex = 3
        Me.btnGetUrl.Text = "Get Url"
        Me.ToolTip1.SetToolTip(Me.btnGetUrl, "Lây link ảnh")
        Me.btnGetUrl.UseVisualStyleBackColor = True
        '
        'btnGetFile
        '
        Me.btnGetFile.Location = New System.Drawing.Point(444, 13)
        Me.btnGetFile.Name = "btnGetFile"
        Me.btnGetFile.Size = New System.Drawing.Size(67, 23)
        Me.btnGetFile.TabIndex = 3
        Me.btnGetFile.Text = "Open File"
        Me.ToolTip1.SetToolTip(Me.btnGetFile, "Chọn file từ máy tính")
        Me.btnGetFile.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(371, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Width"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(374, 70)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(137, 20)
        Me.txtWidth.TabIndex = 4
        Me.txtWidth.Text = "350"
        Me.ToolTip1.SetToolTip(Me.txtWidth, "Cài đặt chiều rộng ảnh")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(371, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Height"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(374, 119)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(137, 20)
        Me.txtHeight.TabIndex = 4
        Me.txtHeight.Text = "240"
        Me.ToolTip1.SetToolTip(Me.txtHeight, "Cài đặt chiều cao ảnh")
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(374, 249)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(137, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Chọn Image"
        Me.ToolTip1.SetToolTip(Me.btnOk, "Chọn Image này")
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(374, 278)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(137, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Hủy bỏ"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Hủy bỏ thao tác này")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'contentMail
        '
        Me.contentMail.Location = New System.Drawing.Point(12, 54)
        Me.contentMail.MinimumSize = New System.Drawing.Size(20, 20)
        Me.contentMail.Name = "contentMail"
        Me.contentMail.Size = New System.Drawing.Size(353, 247)
        Me.contentMail.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.contentMail, "Nội dung Email")
        Me.contentMail.Url = New System.Uri("", System.UriKind.Relative)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SettingImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 313)
        Me.Controls.Add(Me.contentMail)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.btnGetFile)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnGetUrl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tùy chọn hình hảnh"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnGetUrl As System.Windows.Forms.Button
    Friend WithEvents btnGetFile As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents contentMail As System.Windows.Forms.WebBrowser
End Class
