<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyAccount
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Tb_SiteContactTel = New System.Windows.Forms.TextBox()
        Me.Tb_SiteContactMail = New System.Windows.Forms.TextBox()
        Me.Tb_SiteContactTrueName = New System.Windows.Forms.TextBox()
        Me.Tb_SiteLoginPassword = New System.Windows.Forms.TextBox()
        Me.Lb_LoginName = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pb_SiteWebIcoClient = New System.Windows.Forms.PictureBox()
        Me.Cb_SiteWebIcoClient = New System.Windows.Forms.ComboBox()
        Me.Cb_SiteCallIsSendMail = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tb_SiteWebURL_BK = New System.Windows.Forms.TextBox()
        Me.Tb_SiteWebURL = New System.Windows.Forms.TextBox()
        Me.Lb_SiteWebUpFile_OpenClient = New System.Windows.Forms.Label()
        Me.Lb_SiteWebUpFile = New System.Windows.Forms.Label()
        Me.Tb_SiteWebName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Lb_SiteID = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Pb_SiteWebIcoClient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Tb_SiteContactTel)
        Me.GroupBox1.Controls.Add(Me.Tb_SiteContactMail)
        Me.GroupBox1.Controls.Add(Me.Tb_SiteContactTrueName)
        Me.GroupBox1.Controls.Add(Me.Tb_SiteLoginPassword)
        Me.GroupBox1.Controls.Add(Me.Lb_LoginName)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 50)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(393, 132)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "登陆信息"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(378, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 15)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(287, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(12, 15)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(402, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(186, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 15)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label8.Location = New System.Drawing.Point(259, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "不改密码，请留空"
        '
        'Tb_SiteContactTel
        '
        Me.Tb_SiteContactTel.Location = New System.Drawing.Point(261, 67)
        Me.Tb_SiteContactTel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteContactTel.MaxLength = 100
        Me.Tb_SiteContactTel.Name = "Tb_SiteContactTel"
        Me.Tb_SiteContactTel.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteContactTel.TabIndex = 6
        '
        'Tb_SiteContactMail
        '
        Me.Tb_SiteContactMail.Location = New System.Drawing.Point(66, 101)
        Me.Tb_SiteContactMail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteContactMail.MaxLength = 100
        Me.Tb_SiteContactMail.Name = "Tb_SiteContactMail"
        Me.Tb_SiteContactMail.Size = New System.Drawing.Size(197, 21)
        Me.Tb_SiteContactMail.TabIndex = 6
        '
        'Tb_SiteContactTrueName
        '
        Me.Tb_SiteContactTrueName.Location = New System.Drawing.Point(67, 66)
        Me.Tb_SiteContactTrueName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteContactTrueName.MaxLength = 50
        Me.Tb_SiteContactTrueName.Name = "Tb_SiteContactTrueName"
        Me.Tb_SiteContactTrueName.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteContactTrueName.TabIndex = 6
        '
        'Tb_SiteLoginPassword
        '
        Me.Tb_SiteLoginPassword.Location = New System.Drawing.Point(261, 21)
        Me.Tb_SiteLoginPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteLoginPassword.MaxLength = 50
        Me.Tb_SiteLoginPassword.Name = "Tb_SiteLoginPassword"
        Me.Tb_SiteLoginPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Tb_SiteLoginPassword.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteLoginPassword.TabIndex = 6
        '
        'Lb_LoginName
        '
        Me.Lb_LoginName.AutoSize = True
        Me.Lb_LoginName.Location = New System.Drawing.Point(65, 24)
        Me.Lb_LoginName.Name = "Lb_LoginName"
        Me.Lb_LoginName.Size = New System.Drawing.Size(52, 15)
        Me.Lb_LoginName.TabIndex = 5
        Me.Lb_LoginName.Text = "Label15"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(207, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "联系电话"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(208, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "登陆密码"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 15)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "电子邮箱"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "联 系 人"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "登陆帐号"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Pb_SiteWebIcoClient)
        Me.GroupBox2.Controls.Add(Me.Cb_SiteWebIcoClient)
        Me.GroupBox2.Controls.Add(Me.Cb_SiteCallIsSendMail)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Tb_SiteWebURL_BK)
        Me.GroupBox2.Controls.Add(Me.Tb_SiteWebURL)
        Me.GroupBox2.Controls.Add(Me.Lb_SiteWebUpFile_OpenClient)
        Me.GroupBox2.Controls.Add(Me.Lb_SiteWebUpFile)
        Me.GroupBox2.Controls.Add(Me.Tb_SiteWebName)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(395, 164)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "站点属性"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(381, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 15)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "*"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(188, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, 15)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "*"
        '
        'Pb_SiteWebIcoClient
        '
        Me.Pb_SiteWebIcoClient.Location = New System.Drawing.Point(263, 121)
        Me.Pb_SiteWebIcoClient.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Pb_SiteWebIcoClient.Name = "Pb_SiteWebIcoClient"
        Me.Pb_SiteWebIcoClient.Size = New System.Drawing.Size(100, 23)
        Me.Pb_SiteWebIcoClient.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pb_SiteWebIcoClient.TabIndex = 9
        Me.Pb_SiteWebIcoClient.TabStop = False
        '
        'Cb_SiteWebIcoClient
        '
        Me.Cb_SiteWebIcoClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb_SiteWebIcoClient.FormattingEnabled = True
        Me.Cb_SiteWebIcoClient.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Cb_SiteWebIcoClient.Location = New System.Drawing.Point(263, 90)
        Me.Cb_SiteWebIcoClient.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cb_SiteWebIcoClient.Name = "Cb_SiteWebIcoClient"
        Me.Cb_SiteWebIcoClient.Size = New System.Drawing.Size(116, 23)
        Me.Cb_SiteWebIcoClient.TabIndex = 8
        '
        'Cb_SiteCallIsSendMail
        '
        Me.Cb_SiteCallIsSendMail.AutoSize = True
        Me.Cb_SiteCallIsSendMail.Location = New System.Drawing.Point(16, 125)
        Me.Cb_SiteCallIsSendMail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cb_SiteCallIsSendMail.Name = "Cb_SiteCallIsSendMail"
        Me.Cb_SiteCallIsSendMail.Size = New System.Drawing.Size(110, 19)
        Me.Cb_SiteCallIsSendMail.TabIndex = 7
        Me.Cb_SiteCallIsSendMail.Text = "新消息邮件给我"
        Me.Cb_SiteCallIsSendMail.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "访客上传"
        '
        'Tb_SiteWebURL_BK
        '
        Me.Tb_SiteWebURL_BK.Location = New System.Drawing.Point(264, 61)
        Me.Tb_SiteWebURL_BK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteWebURL_BK.MaxLength = 100
        Me.Tb_SiteWebURL_BK.Name = "Tb_SiteWebURL_BK"
        Me.Tb_SiteWebURL_BK.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteWebURL_BK.TabIndex = 6
        '
        'Tb_SiteWebURL
        '
        Me.Tb_SiteWebURL.Location = New System.Drawing.Point(264, 26)
        Me.Tb_SiteWebURL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteWebURL.MaxLength = 100
        Me.Tb_SiteWebURL.Name = "Tb_SiteWebURL"
        Me.Tb_SiteWebURL.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteWebURL.TabIndex = 6
        '
        'Lb_SiteWebUpFile_OpenClient
        '
        Me.Lb_SiteWebUpFile_OpenClient.AutoSize = True
        Me.Lb_SiteWebUpFile_OpenClient.Location = New System.Drawing.Point(67, 94)
        Me.Lb_SiteWebUpFile_OpenClient.Name = "Lb_SiteWebUpFile_OpenClient"
        Me.Lb_SiteWebUpFile_OpenClient.Size = New System.Drawing.Size(52, 15)
        Me.Lb_SiteWebUpFile_OpenClient.TabIndex = 5
        Me.Lb_SiteWebUpFile_OpenClient.Text = "Label15"
        '
        'Lb_SiteWebUpFile
        '
        Me.Lb_SiteWebUpFile.AutoSize = True
        Me.Lb_SiteWebUpFile.Location = New System.Drawing.Point(67, 64)
        Me.Lb_SiteWebUpFile.Name = "Lb_SiteWebUpFile"
        Me.Lb_SiteWebUpFile.Size = New System.Drawing.Size(52, 15)
        Me.Lb_SiteWebUpFile.TabIndex = 5
        Me.Lb_SiteWebUpFile.Text = "Label15"
        '
        'Tb_SiteWebName
        '
        Me.Tb_SiteWebName.Location = New System.Drawing.Point(68, 27)
        Me.Tb_SiteWebName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_SiteWebName.MaxLength = 100
        Me.Tb_SiteWebName.Name = "Tb_SiteWebName"
        Me.Tb_SiteWebName.Size = New System.Drawing.Size(116, 21)
        Me.Tb_SiteWebName.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 15)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "文件上传"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(210, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "洽谈图标"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(210, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "备用域名"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(210, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "网站域名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "网站名称"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "帐户编号"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 362)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 25)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "保 存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(123, 362)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 25)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "关闭窗口"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Lb_SiteID
        '
        Me.Lb_SiteID.AutoSize = True
        Me.Lb_SiteID.Location = New System.Drawing.Point(87, 18)
        Me.Lb_SiteID.Name = "Lb_SiteID"
        Me.Lb_SiteID.Size = New System.Drawing.Size(55, 15)
        Me.Lb_SiteID.TabIndex = 4
        Me.Lb_SiteID.Text = "帐户编号"
        '
        'MyAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 400)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Lb_SiteID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MyAccount"
        Me.Text = "MyAccount"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Pb_SiteWebIcoClient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Tb_SiteLoginPassword As System.Windows.Forms.TextBox
    Friend WithEvents Lb_LoginName As System.Windows.Forms.Label
    Friend WithEvents Tb_SiteContactTel As System.Windows.Forms.TextBox
    Friend WithEvents Tb_SiteContactMail As System.Windows.Forms.TextBox
    Friend WithEvents Tb_SiteContactTrueName As System.Windows.Forms.TextBox
    Friend WithEvents Cb_SiteCallIsSendMail As System.Windows.Forms.CheckBox
    Friend WithEvents Tb_SiteWebURL_BK As System.Windows.Forms.TextBox
    Friend WithEvents Tb_SiteWebURL As System.Windows.Forms.TextBox
    Friend WithEvents Lb_SiteWebUpFile_OpenClient As System.Windows.Forms.Label
    Friend WithEvents Lb_SiteWebUpFile As System.Windows.Forms.Label
    Friend WithEvents Tb_SiteWebName As System.Windows.Forms.TextBox
    Friend WithEvents Cb_SiteWebIcoClient As System.Windows.Forms.ComboBox
    Friend WithEvents Pb_SiteWebIcoClient As System.Windows.Forms.PictureBox
    Friend WithEvents Lb_SiteID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
