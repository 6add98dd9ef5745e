' Runs the main window that shows the service page in an embedded browser, keeps a tray icon, and
' polls the database every two seconds for an unanswered visitor call on the WebMaster account of
' this site. A waiting call starts a faster timer that flashes the tray icon, and the shared
' flashcount counter decides whether the sound plays. A poll that finds no call stops the flashing
' and restores the icon named by thisico. The online and offline menu items write the state to
' MyWebSite and then read it back through viewmystate, which sets the check marks, the status
' label and thisico. The close, exit and log-off paths mark the site Off in the database, while
' log-off and a failed poll both hand control back to the login form and stop both timers.
Imports System.Data.SqlClient
Public Class Fm_Calluserlist
    Dim fm_login As UserLogin '登陆窗体变量
    ''' <summary>
    ''' Site id used by every query and child form here; it is assigned only in Defaultfm, and a
    ''' Nothing value is bound to the queries as an empty string.
    ''' </summary>
    Dim siteid As String '保存登陆账号
    Dim flashico As Integer '设置ICO图标变量
    ''' <summary>
    ''' Counts the flashing icon's ticks; the sound plays while it is below 3.
    ''' </summary>
    Dim flashcount As Integer = 0
    ''' <summary>
    ''' Name of the tray icon file to show when no call is waiting; viewmystate sets it to call or
    ''' Off.
    ''' </summary>
    Dim thisico As String

    ''' <summary>
    ''' Closing the window ends the whole process rather than hiding it, so the site is marked Off
    ''' in the database before MyCall.BeforeExit and Environment.Exit run.
    ''' </summary>
    Private Sub Fm_Calluserlist_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Logout(siteid) '退出登陆声明
        MyCall.BeforeExit()
        System.Environment.Exit(0) '离开系统
        Application.Exit() '彻底清除程序
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All setup sits in one Try with an empty Catch, so a failure such as a missing icon file
        ' or a database error silently skips every later step, including starting MyTimer.
        Try
            UserLogin.Hide()
            UserLogin.MyNotifyIcon.Visible = False
            Me.Text = "在线洽谈室" '改变主窗口的标题名称
            Me.Width = 184
            Me.Height = 460
            Me.Icon = New System.Drawing.Icon("MyIco\call.ico") '改变主窗口的ICO图标
            Me.Lb_state.Height = 20 '定义状态标签的属性
            Me.Lb_state.Width = 50
            Me.Lb_state.Top = 409
            Me.Lb_state.Left = 7
            Me.Lb_state.TextAlign = ContentAlignment.MiddleLeft

            '******以下语句定义系统设置的网址,可以自己调整大小
            Dim url As String = MyWebSystemSetting.WebInfo("SystemUrl")
            Me.MyWebBrowser.Top = 20
            Me.MyWebBrowser.Left = 0
            Me.MyWebBrowser.Width = 176
            Me.MyWebBrowser.Height = 430
            ' The site id is fixed into the page address when the form loads, and no separator is
            ' added after SystemUrl, so that setting has to end with a slash for the page name to
            ' join correctly.
            Me.MyWebBrowser.Url = New System.Uri(url & "ServiceFrame.aspx?site=" & siteid & "&CallUN=WebMaster&Iswf=winform")
            ' The browser stays hidden behind the loading label until MyWebBrowser_FileDownload
            ' swaps them.
            Me.MyWebBrowser.Visible = False
            Me.Lb_load.Visible = True
            Me.Lb_state.Visible = False
            '******

            '*******ico
            Me.MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\call.ico") '定义ICO图标
            Me.MyNotifyIcon.Visible = True '设置是否显示ICO图标

            Me.MyTimer.Interval = 2000 '定时器设置，时间以毫秒为单位，一秒钟＝1000毫秒
            Me.MyTimer.Start() '激活定时器主要针对查询员工信息是否有call

            ' Reading the state here sets thisico, which the first poll uses to restore the icon
            ' when no call is waiting.
            Call viewmystate(siteid)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Fm_Calluserlist_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Width and height are reset on every resize, which keeps the window at a fixed 184 by
        ' 460; minimizing hides it, and the tray double-click or menu item shows it again.
        Me.Width = 184
        Me.Height = 460
        If Me.WindowState = FormWindowState.Minimized Then '改变主窗口的状态
            Me.Hide()
        End If
    End Sub

    '双击通知区域窗体图标时发生
    Private Sub MyNotifyIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyNotifyIcon.DoubleClick
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        MyCall.ShowWhenRestored(Me)
    End Sub
    Private Sub 洽谈室主界面ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 洽谈室主界面ToolStripMenuItem.Click
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        MyCall.ShowWhenRestored(Me)
    End Sub

    Private Sub MyWebBrowser_FileDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyWebBrowser.FileDownload
        ' The first download event is used as the sign that the page has started loading, so the
        ' loading label gives way to the browser and the status label.
        Me.MyWebBrowser.Visible = True
        Me.Lb_load.Visible = False
        Me.Lb_state.Visible = True
    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click '退出
        Logout(siteid)
        MyCall.BeforeExit()
        System.Environment.Exit(0) '离开系统
        Application.Exit() '彻底清除程序
    End Sub

    Private Sub MyTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyTimer.Tick
        Try
            ' A new connection is opened on each 2000 ms tick and closed at the end of the Try.
            Dim Cn As New SqlConnection(connstring)

            Cn.Open()
            Dim Cmd As New SqlCommand("select CallID from MyWebCall where CallWebSiteID=@site and CallWebUserName='WebMaster' and CallWebIsClient=0 and CallHist_Service=0", Cn) '1表示洽谈中 0表示未接听 0表示WebMaster用户
            Cmd.Parameters.AddWithValue("@site", If(siteid, ""))
            Dim callid As Integer
            ' ExecuteScalar returns Nothing when no row matches, which converts to 0, so callid is
            ' above 0 only when an unanswered call exists; with several matches the first row's
            ' CallID is used.
            callid = Cmd.ExecuteScalar
            If callid > 0 Then '判断是否有网站访客Call信息
                ' At 500 ms the icon flashes four times per 2000 ms poll.
                Me.TimerIco.Interval = 500
                Me.TimerIco.Start() '定时器设置，时间以毫秒为单位，一秒钟＝1000毫秒

                Dim music As New System.Media.SoundPlayer '定义声音播放
                ' TimerIco adds 1 to flashcount every 500 ms while MyTimer polls every 2000 ms, so
                ' flashcount reaches about 4 before the next poll and the sound usually plays once
                ' per waiting call.
                If flashcount < 3 Then '设置播放次数
                    music.SoundLocation = IO.Path.Combine("Mysound", "Sent.wav") '定义WAV播放的音乐文件
                    music.Play()
                Else
                    music.Stop()
                End If
                music = Nothing
            Else
                ' Resetting flashcount only when no call is waiting lets the next new call play
                ' the sound again.
                flashcount = 0
                TimerIco.Stop() '在没有用户Call的情况下停止定时器
                ' A string that was never set compares equal to "" in VB, so before viewmystate
                ' has stored On or Off the icon falls back to Call.
                If thisico = "" Then
                    thisico = "Call"
                End If
                MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\" & thisico & ".ico") '定义ICO图标
                MyNotifyIcon.Text = "WebCall" '设置文本内容
            End If
            Cmd = Nothing
            Cn.Close()
            Cn = Nothing

        Catch ex As Exception
            ' Any failure in the poll, such as an unreachable database, ends the session locally:
            ' the page is unloaded, the login form is reset and shown, and both timers stop;
            ' unlike the log-off items, this path does not call Logout.
            MyWebBrowser.Url = New System.Uri("about:blank") '断开与WEBCALL的连接
            UserLogin.Lb_siteid.Text = ""
            UserLogin.Show() '显示登陆窗口
            UserLogin.Tb_password.Text = "" '设置登陆密码为空
            UserLogin.Lb_error.Text = "" '设置错误信息为空
            UserLogin.MyNotifyIcon.Visible = True
            UserLogin.Button1.Enabled = True
            UserLogin.Button2.Enabled = True
            Webcode.Close()
            Me.Hide()
            MyNotifyIcon.Visible = False
            MyTimer.Stop()
            TimerIco.Stop()
        End Try
    End Sub

    Private Sub TimerIco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIco.Tick
        ' Each 500 ms tick adds one to flashcount, and MyTimer_Tick checks that count before
        ' playing the sound.
        flashcount = flashcount + 1
        ' flashico switches between 0 and 1 on each tick, so the tray icon alternates between
        ' call and chat every 500 ms.
        If flashico = 0 Then
            MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\" & "call" & ".ico")
            flashico = 1
        Else
            flashico = 0
            MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\" & "chat" & ".ico") '定义ICO图标
        End If
        MyNotifyIcon.Text = "有人Call你" '设置ICO文本信息
    End Sub

    Private Sub 在线ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线ToolStripMenuItem.Click
        ' Writes the requested state and then reads it back, so the menus and label show what the
        ' database holds.
        Call updatemystate(siteid, "On")
        Call viewmystate(siteid)
    End Sub

    Private Sub 离线ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 离线ToolStripMenuItem.Click
        ' 离线 and 隐身 both store Off, and viewmystate shows Off as 隐身 with both items checked.
        Call updatemystate(siteid, "Off")
        Call viewmystate(siteid)
    End Sub

    ''' <summary>
    ''' Overwrites SiteWebIcoStats on the row for this site; the affected-row count is ignored, so
    ''' an unknown site id changes nothing and reports nothing.
    ''' </summary>
    Sub updatemystate(ByVal site, ByVal stateno) '定义修改客服的在线状态
        Dim Cn As New SqlConnection(connstring)
        Cn.Open()
        Dim Cmd As New SqlCommand("update MyWebSite set SiteWebIcoStats=@state where SiteID=@site", Cn)
        Cmd.Parameters.AddWithValue("@state", If(stateno, ""))
        Cmd.Parameters.AddWithValue("@site", If(site, ""))
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Cn.Close()
        Cn = Nothing
    End Sub

    Sub viewmystate(ByVal site) '定义查看客服的在线状态
        Dim Cn As New SqlConnection(connstring)
        Cn.Open()
        Dim Cmd As New SqlCommand("select SiteWebIcoStats from MyWebSite where SiteID=@site", Cn)
        Cmd.Parameters.AddWithValue("@site", If(site, ""))
        Dim state As String
        state = Cmd.ExecuteScalar
        ' Only On and Off are handled; no row, or any other stored value, leaves the menus, label,
        ' icon and thisico unchanged.
        If state = "On" Then
            在线ToolStripMenuItem.Checked = True
            在线ToolStripMenuItem1.Checked = True
            离线ToolStripMenuItem.Checked = False
            隐身ToolStripMenuItem.Checked = False
            Lb_state.Text = "在线"
            MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\" & "call" & ".ico")
            thisico = "call"
        ElseIf state = "Off" Then
            在线ToolStripMenuItem.Checked = False
            在线ToolStripMenuItem1.Checked = False
            离线ToolStripMenuItem.Checked = True
            隐身ToolStripMenuItem.Checked = True
            Lb_state.Text = "隐身"
            MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\" & "Off" & ".ico")
            thisico = "Off"
        End If
        Cmd = Nothing
        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub 在线ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线ToolStripMenuItem1.Click
        Call updatemystate(siteid, "On")
        Call viewmystate(siteid)
    End Sub

    Private Sub 隐身ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 隐身ToolStripMenuItem.Click
        Call updatemystate(siteid, "Off")
        Call viewmystate(siteid)
    End Sub

    Private Sub 注销ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注销ToolStripMenuItem1.Click
        ' Log-off hides this form rather than closing it, so its timers have to be stopped here,
        ' or the polling would keep running in the background.
        UserLogin.Lb_siteid.Text = ""
        UserLogin.Show() '显示登陆窗口
        UserLogin.Tb_password.Text = "" '设置登陆密码为空
        UserLogin.Lb_error.Text = "" '设置错误信息为空
        UserLogin.MyNotifyIcon.Visible = True
        UserLogin.Button1.Enabled = True
        UserLogin.Button2.Enabled = True
        Webcode.Close()
        Me.Hide()
        MyNotifyIcon.Visible = False
        MyTimer.Stop()
        TimerIco.Stop()
        Logout(siteid)
    End Sub

    ''' <summary>
    ''' Same steps as the other log-off item: reset and show the login form, hide this window and
    ''' its icon, stop both timers, and then mark the site Off.
    ''' </summary>
    Private Sub 注销ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注销ToolStripMenuItem.Click
        UserLogin.Lb_siteid.Text = ""
        UserLogin.Show() '显示登陆窗口
        UserLogin.Tb_password.Text = "" '设置登陆密码为空
        UserLogin.Lb_error.Text = "" '设置错误信息为空
        UserLogin.MyNotifyIcon.Visible = True
        UserLogin.Button1.Enabled = True
        UserLogin.Button2.Enabled = True
        Webcode.Close()
        Me.Hide()
        MyNotifyIcon.Visible = False
        MyTimer.Stop()
        TimerIco.Stop()
        Logout(siteid)
    End Sub

    ''' <summary>
    ''' Sets the site Off unconditionally; the close, exit and log-off paths call it, but the
    ''' failed-poll path does not.
    ''' </summary>
    Sub Logout(ByVal site) '退出登陆
        Dim Cn As New SqlConnection(connstring)
        Cn.Open()
        Dim Cmd As New SqlCommand("update MyWebSite set SiteWebIcoStats='Off' where SiteID=@site", Cn)
        Cmd.Parameters.AddWithValue("@site", If(site, ""))
        Cmd.ExecuteNonQuery()
        Cmd = Nothing
        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub 退出ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem1.Click
        Logout(siteid)
        MyCall.BeforeExit()
        System.Environment.Exit(0) '离开系统
        Application.Exit() '彻底清除程序
    End Sub

    Private Sub 系统设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统设置ToolStripMenuItem1.Click
        ' Each click opens a new MyAccount window and hands it this form and the site id.
        Dim Fm As New MyAccount
        Fm.defaultfm(Me, siteid) '使用自定义函数,传两个参数
        Fm.Show()
    End Sub
    Private Sub 系统设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统设置ToolStripMenuItem.Click
        Dim Fm As New MyAccount
        Fm.defaultfm(Me, siteid) '使用自定义函数,传两个参数
        Fm.Show()
    End Sub

    Private Sub 关于WebCallV30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于WebCallV30ToolStripMenuItem.Click
        Aboutme.Show()
    End Sub

    Private Sub 技术在线ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 技术在线ToolStripMenuItem.Click
        MyCall.OpenUrl("http://www.support.example/")
    End Sub

    Private Sub 网站洽谈代码ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 网站洽谈代码ToolStripMenuItem.Click
        ' Each click opens a new Webcode window and hands it this form and the site id.
        Dim Fm As New Webcode
        Fm.defaultfm(Me, siteid) '使用自定义函数,传两个参数
        Fm.Show()
    End Sub

    Private Sub 网站洽谈代码ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 网站洽谈代码ToolStripMenuItem1.Click
        Dim Fm As New Webcode
        Fm.defaultfm(Me, siteid) '使用自定义函数,传两个参数
        Fm.Show()
    End Sub

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        ' The fields are still Nothing at this point, so this call leaves siteid Nothing until
        ' Defaultfm is called again with real values.
        Call Defaultfm(fm_login, siteid)
    End Sub

    ''' <summary>
    ''' Stores the login form and site id; it has to run before Load, because Load fixes the site id
    ''' into the page address.
    ''' </summary>
    Sub Defaultfm(ByVal Fm, ByVal userid) '定义登陆代码
        Me.fm_login = Fm
        Me.siteid = userid
    End Sub

End Class
