<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_Calluserlist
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
        Me.MyNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MyContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.网站洽谈代码ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.洽谈室主界面ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.我的状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在线ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.离线ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.注销ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lb_load = New System.Windows.Forms.Label()
        Me.MyWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.MyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIco = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.工具ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.网站洽谈代码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统设置ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.我的状态ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.在线ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.隐身ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.注销ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于WebCallV30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.技术在线ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lb_state = New System.Windows.Forms.Label()
        Me.MyContextMenuStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.MyContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.网站洽谈代码ToolStripMenuItem1, Me.洽谈室主界面ToolStripMenuItem, Me.系统设置ToolStripMenuItem, Me.我的状态ToolStripMenuItem, Me.注销ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.MyContextMenuStrip.Name = "MyContextMenuStrip"
        Me.MyContextMenuStrip.Size = New System.Drawing.Size(153, 158)
        '
        '网站洽谈代码ToolStripMenuItem1
        '
        Me.网站洽谈代码ToolStripMenuItem1.Name = "网站洽谈代码ToolStripMenuItem1"
        Me.网站洽谈代码ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.网站洽谈代码ToolStripMenuItem1.Text = "网站洽谈代码"
        '
        '洽谈室主界面ToolStripMenuItem
        '
        Me.洽谈室主界面ToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.洽谈室主界面ToolStripMenuItem.Image = My.Resources.Resources._Call
        Me.洽谈室主界面ToolStripMenuItem.Name = "洽谈室主界面ToolStripMenuItem"
        Me.洽谈室主界面ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.洽谈室主界面ToolStripMenuItem.Text = "洽谈室主界面"
        '
        '系统设置ToolStripMenuItem
        '
        Me.系统设置ToolStripMenuItem.Name = "系统设置ToolStripMenuItem"
        Me.系统设置ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.系统设置ToolStripMenuItem.Text = "帐户设置"
        '
        '我的状态ToolStripMenuItem
        '
        Me.我的状态ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.在线ToolStripMenuItem, Me.离线ToolStripMenuItem})
        Me.我的状态ToolStripMenuItem.Name = "我的状态ToolStripMenuItem"
        Me.我的状态ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.我的状态ToolStripMenuItem.Text = "我的状态"
        '
        '在线ToolStripMenuItem
        '
        Me.在线ToolStripMenuItem.Name = "在线ToolStripMenuItem"
        Me.在线ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.在线ToolStripMenuItem.Text = "在线"
        '
        '离线ToolStripMenuItem
        '
        Me.离线ToolStripMenuItem.Name = "离线ToolStripMenuItem"
        Me.离线ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.离线ToolStripMenuItem.Text = "隐身"
        '
        '注销ToolStripMenuItem
        '
        Me.注销ToolStripMenuItem.Name = "注销ToolStripMenuItem"
        Me.注销ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.注销ToolStripMenuItem.Text = "注销"
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'Lb_load
        '
        Me.Lb_load.AutoSize = True
        Me.Lb_load.Location = New System.Drawing.Point(25, 122)
        Me.Lb_load.Name = "Lb_load"
        Me.Lb_load.Size = New System.Drawing.Size(137, 12)
        Me.Lb_load.TabIndex = 2
        Me.Lb_load.Text = "正在检测网络,请稍候..."
        '
        'MyWebBrowser
        '
        Me.MyWebBrowser.Location = New System.Drawing.Point(0, 25)
        Me.MyWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.MyWebBrowser.Name = "MyWebBrowser"
        Me.MyWebBrowser.ScrollBarsEnabled = False
        Me.MyWebBrowser.Size = New System.Drawing.Size(194, 306)
        Me.MyWebBrowser.TabIndex = 3
        '
        'MyTimer
        '
        Me.MyTimer.Interval = 2000
        '
        'TimerIco
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.工具ToolStripMenuItem, Me.关于ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(194, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '工具ToolStripMenuItem
        '
        Me.工具ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.网站洽谈代码ToolStripMenuItem, Me.系统设置ToolStripMenuItem1, Me.我的状态ToolStripMenuItem1, Me.注销ToolStripMenuItem1, Me.退出ToolStripMenuItem1})
        Me.工具ToolStripMenuItem.Name = "工具ToolStripMenuItem"
        Me.工具ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.工具ToolStripMenuItem.Text = "工具"
        '
        '网站洽谈代码ToolStripMenuItem
        '
        Me.网站洽谈代码ToolStripMenuItem.Name = "网站洽谈代码ToolStripMenuItem"
        Me.网站洽谈代码ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.网站洽谈代码ToolStripMenuItem.Text = "网站洽谈代码"
        '
        '系统设置ToolStripMenuItem1
        '
        Me.系统设置ToolStripMenuItem1.Name = "系统设置ToolStripMenuItem1"
        Me.系统设置ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.系统设置ToolStripMenuItem1.Text = "帐户设置"
        '
        '我的状态ToolStripMenuItem1
        '
        Me.我的状态ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.在线ToolStripMenuItem1, Me.隐身ToolStripMenuItem})
        Me.我的状态ToolStripMenuItem1.Image = My.Resources.Resources._Call
        Me.我的状态ToolStripMenuItem1.Name = "我的状态ToolStripMenuItem1"
        Me.我的状态ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.我的状态ToolStripMenuItem1.Text = "我的状态"
        '
        '在线ToolStripMenuItem1
        '
        Me.在线ToolStripMenuItem1.Name = "在线ToolStripMenuItem1"
        Me.在线ToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.在线ToolStripMenuItem1.Text = "在线"
        '
        '隐身ToolStripMenuItem
        '
        Me.隐身ToolStripMenuItem.Name = "隐身ToolStripMenuItem"
        Me.隐身ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.隐身ToolStripMenuItem.Text = "隐身"
        '
        '注销ToolStripMenuItem1
        '
        Me.注销ToolStripMenuItem1.Name = "注销ToolStripMenuItem1"
        Me.注销ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.注销ToolStripMenuItem1.Text = "注销"
        '
        '退出ToolStripMenuItem1
        '
        Me.退出ToolStripMenuItem1.Name = "退出ToolStripMenuItem1"
        Me.退出ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.退出ToolStripMenuItem1.Text = "退出"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于WebCallV30ToolStripMenuItem, Me.技术在线ToolStripMenuItem})
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '关于WebCallV30ToolStripMenuItem
        '
        Me.关于WebCallV30ToolStripMenuItem.Name = "关于WebCallV30ToolStripMenuItem"
        Me.关于WebCallV30ToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.关于WebCallV30ToolStripMenuItem.Text = "关于即时通 V3.0"
        '
        '技术在线ToolStripMenuItem
        '
        Me.技术在线ToolStripMenuItem.Name = "技术在线ToolStripMenuItem"
        Me.技术在线ToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.技术在线ToolStripMenuItem.Text = "技术在线"
        '
        'Lb_state
        '
        Me.Lb_state.AutoSize = True
        Me.Lb_state.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Lb_state.ForeColor = System.Drawing.Color.Black
        Me.Lb_state.Location = New System.Drawing.Point(141, 285)
        Me.Lb_state.Name = "Lb_state"
        Me.Lb_state.Size = New System.Drawing.Size(41, 12)
        Me.Lb_state.TabIndex = 5
        Me.Lb_state.Text = "Label1"
        Me.Lb_state.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lb_state.Visible = False
        '
        'Fm_Calluserlist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(194, 306)
        Me.Controls.Add(Me.Lb_state)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Lb_load)
        Me.Controls.Add(Me.MyWebBrowser)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Fm_Calluserlist"
        Me.Text = "Form1"
        Me.MyContextMenuStrip.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MyContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 系统设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我的状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在线ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 离线ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注销ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lb_load As System.Windows.Forms.Label
    Friend WithEvents MyWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyTimer As System.Windows.Forms.Timer
    Friend WithEvents TimerIco As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 工具ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统设置ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 我的状态ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在线ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 隐身ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 注销ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于WebCallV30ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lb_state As System.Windows.Forms.Label
    Friend WithEvents 技术在线ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 网站洽谈代码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 网站洽谈代码ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 洽谈室主界面ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
