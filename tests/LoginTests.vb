Imports WebCall

''' <summary>The login window, logging in and out, the tray.</summary>
Public Class LoginTests
    <Fact>
    Sub Start_ShowsLoginWindowWithPictureAndRememberedNames()
        Db.Reset()
        ' log.ini in the working directory holds the remembered user names, one per line, and they
        ' must fill the name box in that same order.
        File.WriteAllLines("log.ini", {"alice", "bob"})
        Run(Sub()
                Dim window As UserLogin = Forms.UserLogin
                window.Show()
                Assert.Equal("用户登陆", window.Text)
                Assert.Equal(16, window.Icon.Width)
                Assert.True(window.MyNotifyIcon.Visible)
                Assert.NotNull(window.MyNotifyIcon.Icon)
                ' This address is SystemWinformLogin_LinkImage from the setting row that Db.Reset
                ' inserts.
                Assert.Equal("http://localhost/webcall/images/login.gif", window.Pb_loginimage.ImageLocation)
                Assert.Equal({"alice", "bob"}, window.Tb_username.Items.Cast(Of String)())
            End Sub)
    End Sub

    <Theory>
    <InlineData("nobody", "secret", "此帐户为无效用户")>
    <InlineData("owner", "wrong", "登陆密码错误")>
    <InlineData("locked", "pw", "您的帐户被封锁")>
    Sub LogIn_RefusedStaysOnLoginWindow(name As String, password As String, message As String)
        Db.Reset()
        Run(Sub()
                Assert.Null(LogIn(name, password))
                Assert.Equal(message, Forms.UserLogin.Lb_error.Text)
                Assert.True(Forms.UserLogin.Visible)
                Assert.True(Forms.UserLogin.Button1.Enabled)
            End Sub)
        ' A refused login must leave site 1's stored status at Off, as Db.Reset leaves it.
        Assert.Equal("Off", Db.Sql("select SiteWebIcoStats from MyWebSite where SiteID = @p0", 1))
    End Sub

    <Theory>
    <InlineData(False, "On", "在线")>
    <InlineData(True, "Off", "隐身")>
    Sub LogIn_OpensMainWindowAndStoresStatus(stealth As Boolean, stored As String, shown As String)
        Db.Reset()
        ' Deleted first so that after this login the file holds only "owner".
        File.Delete("log.ini")
        Run(Sub()
                ' Forms.UserLogin gives the same instance on this thread, so the box set here is
                ' the one that LogIn's window then uses.
                Forms.UserLogin.Cb_SiteWebIcoStats.Checked = stealth
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                Assert.Equal("在线洽谈室", main.Text)
                Assert.True(main.Visible)
                Assert.False(Forms.UserLogin.Visible)
                Assert.Equal(shown, main.Lb_state.Text)
            End Sub)
        Assert.Equal(stored, Db.Sql("select SiteWebIcoStats from MyWebSite where SiteID = @p0", 1))
        Assert.Equal({"owner"}, File.ReadAllLines("log.ini"))
    End Sub

    <Fact>
    Sub LogIn_DatabaseOutOfReach()
        Db.Reset()
        Run(Sub()
                Forms.UserLogin.Show()
                ' StopServer also clears the connection pools, so the login cannot reuse a pooled
                ' connection; the Finally block restarts the server even when the assertion fails,
                ' so later tests still find the database.
                Db.StopServer()
                Try
                    Assert.Null(LogIn("owner", "secret"))
                Finally
                    Db.RestartServer()
                End Try
                Assert.Equal("请检查您的网络连接", Forms.UserLogin.Lb_error.Text)
                Assert.True(Forms.UserLogin.Button1.Enabled)
            End Sub)
    End Sub

    <Theory>
    <InlineData("注销ToolStripMenuItem")>
    <InlineData("注销ToolStripMenuItem1")>
    Sub LogOut_ReturnsToClearedLoginWindow(item As String)
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                Designed(Of ToolStripMenuItem)(main, item).PerformClick()
                Assert.True(Forms.UserLogin.Visible)
                Assert.Equal("", Forms.UserLogin.Tb_password.Text)
                Assert.Equal("", Forms.UserLogin.Lb_error.Text)
                ' Logging out swaps the tray icons back and stops the main window's timer.
                Assert.True(Forms.UserLogin.MyNotifyIcon.Visible)
                Assert.False(main.Visible)
                Assert.False(main.MyNotifyIcon.Visible)
                Assert.False(main.MyTimer.Enabled)
            End Sub)
        ' Logging out stores Off for site 1 again, even though the login just stored On.
        Assert.Equal("Off", Db.Sql("select SiteWebIcoStats from MyWebSite where SiteID = @p0", 1))
    End Sub

    <Fact>
    Sub Tray_LoginWindowMinimizesToTrayAndComesBack()
        Db.Reset()
        Run(Sub()
                Dim window As UserLogin = Forms.UserLogin
                window.Show()
                ' Hiding the minimized window happens through the message loop, so the test lets
                ' WaitFor pump events before checking it.
                window.WindowState = FormWindowState.Minimized
                Assert.True(WaitFor(Function() Not window.Visible))
                ' Calls the tray icon's non-public OnDoubleClick, which is what a double click on
                ' the icon does; the window must come back visible and in the normal state.
                Raise(window.MyNotifyIcon, "OnDoubleClick", EventArgs.Empty)
                Assert.True(window.Visible)
                Assert.Equal(FormWindowState.Normal, window.WindowState)
            End Sub)
    End Sub
End Class
