<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserLogin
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
        Me.components = New System.ComponentModel.Container()
        Me.Lb_Username = New System.Windows.Forms.Label()
        Me.Lb_passowrd = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Tb_password = New System.Windows.Forms.TextBox()
        Me.Lb_error = New System.Windows.Forms.Label()
        Me.MyNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MyContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lb_siteid = New System.Windows.Forms.Label()
        Me.Cb_SiteWebIcoStats = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Pb_loginimage = New System.Windows.Forms.PictureBox()
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.Tb_username = New System.Windows.Forms.ComboBox()
        Me.MyContextMenuStrip.SuspendLayout()
        CType(Me.Pb_loginimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lb_Username
        '
        Me.Lb_Username.AutoSize = True
        Me.Lb_Username.Location = New System.Drawing.Point(24, 98)
        Me.Lb_Username.Name = "Lb_Username"
        Me.Lb_Username.Size = New System.Drawing.Size(55, 15)
        Me.Lb_Username.TabIndex = 0
        Me.Lb_Username.Text = "登陆帐号"
        '
        'Lb_passowrd
        '
        Me.Lb_passowrd.AutoSize = True
        Me.Lb_passowrd.Location = New System.Drawing.Point(24, 130)
        Me.Lb_passowrd.Name = "Lb_passowrd"
        Me.Lb_passowrd.Size = New System.Drawing.Size(55, 15)
        Me.Lb_passowrd.TabIndex = 0
        Me.Lb_passowrd.Text = "登陆密码"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(85, 193)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "登 陆"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(148, 193)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "注 册"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Tb_password
        '
        Me.Tb_password.Location = New System.Drawing.Point(85, 126)
        Me.Tb_password.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tb_password.Name = "Tb_password"
        Me.Tb_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Tb_password.Size = New System.Drawing.Size(116, 21)
        Me.Tb_password.TabIndex = 2
        '
        'Lb_error
        '
        Me.Lb_error.AutoSize = True
        Me.Lb_error.ForeColor = System.Drawing.Color.Red
        Me.Lb_error.Location = New System.Drawing.Point(82, 78)
        Me.Lb_error.Name = "Lb_error"
        Me.Lb_error.Size = New System.Drawing.Size(0, 15)
        Me.Lb_error.TabIndex = 3
        '
        'MyNotifyIcon
        '
        Me.MyNotifyIcon.ContextMenuStrip = Me.MyContextMenuStrip
        Me.MyNotifyIcon.Text = "WebCall"
        Me.MyNotifyIcon.Visible = True
        '
        'MyContextMenuStrip
        '
        Me.MyContextMenuStrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.退出ToolStripMenuItem})
        Me.MyContextMenuStrip.Name = "MyContextMenuStrip"
        Me.MyContextMenuStrip.Size = New System.Drawing.Size(99, 26)
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'Lb_siteid
        '
        Me.Lb_siteid.AutoSize = True
        Me.Lb_siteid.Location = New System.Drawing.Point(18, 101)
        Me.Lb_siteid.Name = "Lb_siteid"
        Me.Lb_siteid.Size = New System.Drawing.Size(0, 15)
        Me.Lb_siteid.TabIndex = 4
        Me.Lb_siteid.Visible = False
        '
        'Cb_SiteWebIcoStats
        '
        Me.Cb_SiteWebIcoStats.AutoSize = True
        Me.Cb_SiteWebIcoStats.Location = New System.Drawing.Point(85, 153)
        Me.Cb_SiteWebIcoStats.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cb_SiteWebIcoStats.Name = "Cb_SiteWebIcoStats"
        Me.Cb_SiteWebIcoStats.Size = New System.Drawing.Size(74, 19)
        Me.Cb_SiteWebIcoStats.TabIndex = 5
        Me.Cb_SiteWebIcoStats.Text = "隐身登陆"
        Me.Cb_SiteWebIcoStats.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(90, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "版权所有"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(151, 239)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(91, 15)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "示例软件团队"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(164, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "QQ:12345678"
        '
        'Pb_loginimage
        '
        Me.Pb_loginimage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pb_loginimage.ErrorImage = My.Resources.Resources.login
        Me.Pb_loginimage.InitialImage = My.Resources.Resources.login
        Me.Pb_loginimage.Location = New System.Drawing.Point(0, 1)
        Me.Pb_loginimage.Name = "Pb_loginimage"
        Me.Pb_loginimage.Size = New System.Drawing.Size(253, 72)
        Me.Pb_loginimage.TabIndex = 10
        Me.Pb_loginimage.TabStop = False
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = ""
        Me.SkinEngine1.SkinAllForm = False
        Me.SkinEngine1.SkinFile = Nothing
        '
        'Tb_username
        '
        Me.Tb_username.FormattingEnabled = True
        Me.Tb_username.Location = New System.Drawing.Point(85, 93)
        Me.Tb_username.Name = "Tb_username"
        Me.Tb_username.Size = New System.Drawing.Size(116, 23)
        Me.Tb_username.TabIndex = 11
        '
        'UserLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 293)
        Me.Controls.Add(Me.Tb_username)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Lb_siteid)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cb_SiteWebIcoStats)
        Me.Controls.Add(Me.Tb_password)
        Me.Controls.Add(Me.Lb_Username)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Lb_passowrd)
        Me.Controls.Add(Me.Pb_loginimage)
        Me.Controls.Add(Me.Lb_error)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "UserLogin"
        Me.Text = "UserLogin"
        Me.MyContextMenuStrip.ResumeLayout(False)
        CType(Me.Pb_loginimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb_Username As System.Windows.Forms.Label
    Friend WithEvents Lb_passowrd As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Tb_password As System.Windows.Forms.TextBox
    Friend WithEvents Lb_error As System.Windows.Forms.Label
    Friend WithEvents MyNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MyContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lb_siteid As System.Windows.Forms.Label
    Friend WithEvents Cb_SiteWebIcoStats As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pb_loginimage As System.Windows.Forms.PictureBox
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents Tb_username As System.Windows.Forms.ComboBox
End Class
