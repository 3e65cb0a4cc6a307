<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class StartFrom
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartFrom))
        Me.lbState = New System.Windows.Forms.Label()
        Me.gbDangKy = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnDungThu = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnDangKy = New System.Windows.Forms.Button()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHoTen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbDangKy.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbState
        '
        Me.lbState.AutoSize = True
        Me.lbState.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbState.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbState.Location = New System.Drawing.Point(22, 19)
        Me.lbState.Name = "lbState"
        Me.lbState.Size = New System.Drawing.Size(241, 22)
        Me.lbState.TabIndex = 0
        Me.lbState.Text = "Load dữ liệu cho hệ thống ..."
        '
        'gbDangKy
        '
        Me.gbDangKy.Controls.Add(Me.Label4)
        Me.gbDangKy.Controls.Add(Me.LinkLabel1)
        Me.gbDangKy.Controls.Add(Me.btnDungThu)
        Me.gbDangKy.Controls.Add(Me.btnLoad)
        Me.gbDangKy.Controls.Add(Me.btnDangKy)
        Me.gbDangKy.Controls.Add(Me.txtEmail)
        Me.gbDangKy.Controls.Add(Me.Label3)
        Me.gbDangKy.Controls.Add(Me.txtPhone)
        Me.gbDangKy.Controls.Add(Me.Label2)
        Me.gbDangKy.Controls.Add(Me.txtHoTen)
        Me.gbDangKy.Controls.Add(Me.Label1)
        Me.gbDangKy.Location = New System.Drawing.Point(26, 58)
        Me.gbDangKy.Name = "gbDangKy"
        Me.gbDangKy.Size = New System.Drawing.Size(460, 162)
        Me.gbDangKy.TabIndex = 1
        Me.gbDangKy.TabStop = False
        Me.gbDangKy.Text = "Đăng ký sử dụng chương trình"
        Me.gbDangKy.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Chi tiết : "
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(85, 135)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(337, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://service-app.example/service/help/emailmarketing"
        '
        'btnDungThu
        '
        Me.btnDungThu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDungThu.ForeColor = System.Drawing.Color.DarkOrange
        Me.btnDungThu.Location = New System.Drawing.Point(331, 67)
        Me.btnDungThu.Name = "btnDungThu"
        Me.btnDungThu.Size = New System.Drawing.Size(106, 25)
        Me.btnDungThu.TabIndex = 2
        Me.btnDungThu.Text = "Dùng thử"
        Me.ToolTip1.SetToolTip(Me.btnDungThu, "Dùng thử ứng dụng trong 1 tháng ngay nào")
        Me.btnDungThu.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLoad.ForeColor = System.Drawing.Color.Red
        Me.btnLoad.Location = New System.Drawing.Point(331, 98)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(106, 25)
        Me.btnLoad.TabIndex = 2
        Me.btnLoad.Text = "Load lại nào"
        Me.ToolTip1.SetToolTip(Me.btnLoad, "Load lại thông tin hệ thống để khởi chạy lại chương trình")
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnDangKy
        '
        Me.btnDangKy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDangKy.ForeColor = System.Drawing.Color.Green
        Me.btnDangKy.Location = New System.Drawing.Point(331, 36)
        Me.btnDangKy.Name = "btnDangKy"
        Me.btnDangKy.Size = New System.Drawing.Size(106, 25)
        Me.btnDangKy.TabIndex = 2
        Me.btnDangKy.Text = "Đăng ký"
        Me.ToolTip1.SetToolTip(Me.btnDangKy, "Đăng ký người dùng")
        Me.btnDangKy.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(88, 98)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(237, 25)
        Me.txtEmail.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEmail, "Email liên hệ với quản trị viên")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Email :"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(88, 67)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(237, 25)
        Me.txtPhone.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPhone, "Số điện thoại liên hệ trực tiếp")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Phone :"
        '
        'txtHoTen
        '
        Me.txtHoTen.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoTen.Location = New System.Drawing.Point(88, 36)
        Me.txtHoTen.Name = "txtHoTen"
        Me.txtHoTen.Size = New System.Drawing.Size(237, 25)
        Me.txtHoTen.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtHoTen, "Họ và tên người đại diện đăng ký")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Họ tên :"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 60
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        '
        'StartFrom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(512, 53)
        Me.Controls.Add(Me.gbDangKy)
        Me.Controls.Add(Me.lbState)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartFrom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send mail marketing"
        Me.gbDangKy.ResumeLayout(False)
        Me.gbDangKy.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbState As Label
    Friend WithEvents gbDangKy As GroupBox
    Friend WithEvents btnLoad As Button
    Friend WithEvents btnDangKy As Button
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtHoTen As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnDungThu As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
End Class
