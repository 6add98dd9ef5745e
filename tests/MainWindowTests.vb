Imports WebCall

''' <summary>The main window after logging in.</summary>
Public Class MainWindowTests
    <Fact>
    Sub MainWindow_ShowsStatusAndChatPageAndStartsPolling()
        ' Each test starts with Db.Reset, so rows written by an earlier test (the MyWebCall
        ' insert, the SiteWebIcoStats writes) do not carry over into it.
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' A plain login leaves both 在线 menu items checked and 离线 and 隐身 unchecked, the
                ' same pattern the "On" rows of Status_MenusWriteAndShowIt expect after a click.
                Assert.True(main.在线ToolStripMenuItem.Checked)
                Assert.True(main.在线ToolStripMenuItem1.Checked)
                Assert.False(main.离线ToolStripMenuItem.Checked)
                Assert.False(main.隐身ToolStripMenuItem.Checked)
                Assert.Equal("在线", main.Lb_state.Text)
                ' The chat page's address goes to the browser, which waits hidden behind Lb_load for it
                ' (Mono's WebBrowser has no engine, so its Url reads back as Nothing here).
                Assert.False(main.MyWebBrowser.Visible)
                Assert.True(main.Lb_load.Visible)
                Assert.True(main.MyNotifyIcon.Visible)
                ' The poll timer ticks every 2000 ms, so the waits in the Poll tests give it
                ' several ticks to notice a database change.
                Assert.True(main.MyTimer.Enabled)
                Assert.Equal(2000, main.MyTimer.Interval)
            End Sub)
    End Sub

    <Fact>
    Sub Poll_WaitingCallFlashesTrayIconUntilAnswered()
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' A MyWebCall row with CallHist_Service 0 is what counts as a waiting call here;
                ' setting it to 1 below is what counts as answered.
                Db.Sql("insert into MyWebCall (CallID, CallWebSiteID, CallWebUserName, CallWebIsClient, CallHist_Service) values (@p0, @p1, @p2, @p3, @p4)", 7, 1, "WebMaster", 0, 0)
                Assert.True(WaitFor(Function() main.MyNotifyIcon.Text = "有人Call你", 6))
                Assert.True(main.TimerIco.Enabled)
                Db.Sql("update MyWebCall set CallHist_Service = @p0", 1)
                ' Answering must undo both effects: the tray text goes back to WebCall and
                ' TimerIco stops.
                Assert.True(WaitFor(Function() main.MyNotifyIcon.Text = "WebCall" AndAlso Not main.TimerIco.Enabled, 6))
            End Sub)
    End Sub

    <Fact>
    Sub Poll_DatabaseGoneReturnsToLoginWindow()
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' With the server stopped the next poll fails; the Finally restarts it even if the
                ' wait fails, so later tests still have a database.
                Db.StopServer()
                Try
                    Assert.True(WaitFor(Function() Forms.UserLogin.Visible, 30))
                Finally
                    Db.RestartServer()
                End Try
                ' After the failed poll the main window is hidden, its tray icon and timer are
                ' off, the login window's tray icon takes over and the password box is emptied.
                Assert.False(main.Visible)
                Assert.False(main.MyNotifyIcon.Visible)
                Assert.False(main.MyTimer.Enabled)
                Assert.True(Forms.UserLogin.MyNotifyIcon.Visible)
                Assert.Equal("", Forms.UserLogin.Tb_password.Text)
            End Sub)
    End Sub

    <Theory>
    <InlineData(False, "离线ToolStripMenuItem", "Off", "隐身")>
    <InlineData(False, "隐身ToolStripMenuItem", "Off", "隐身")>
    <InlineData(True, "在线ToolStripMenuItem", "On", "在线")>
    <InlineData(True, "在线ToolStripMenuItem1", "On", "在线")>
    Sub Status_MenusWriteAndShowIt(stealth As Boolean, item As String, stored As String, shown As String)
        Db.Reset()
        Run(Sub()
                ' The login window's checkbox is set before logging in, and each row then clicks
                ' one status item.
                Forms.UserLogin.Cb_SiteWebIcoStats.Checked = stealth
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' item is the field name of one of the four status menu items, so one theory
                ' covers all of them.
                Designed(Of ToolStripMenuItem)(main, item).PerformClick()
                Assert.Equal(shown, main.Lb_state.Text)
                ' With stored "Off", both 在线 items end unchecked and 离线 and 隐身 checked; with "On",
                ' the reverse.
                Assert.Equal(stored = "On", main.在线ToolStripMenuItem.Checked)
                Assert.Equal(stored = "On", main.在线ToolStripMenuItem1.Checked)
                Assert.Equal(stored = "Off", main.离线ToolStripMenuItem.Checked)
                Assert.Equal(stored = "Off", main.隐身ToolStripMenuItem.Checked)
            End Sub)
        ' This runs after Run returns and reads what the click wrote for site 1.
        Assert.Equal(stored, Db.Sql("select SiteWebIcoStats from MyWebSite where SiteID = @p0", 1))
    End Sub

    ''' <summary>Each exit path runs in a child process (ChildProcess.vb), since it ends the process.</summary>
    <Theory>
    <InlineData("login-menu")>
    <InlineData("login-close")>
    <InlineData("main-tray")>
    <InlineData("main-menu")>
    <InlineData("main-close")>
    <InlineData("account-main-close")>
    Sub Exit_EndsTheProcess(path As String)
        Db.Reset()
        ' The test assembly itself is run again under mono with the path as its argument; the
        ' quotes keep a location containing spaces as one argument.
        Dim start As New Diagnostics.ProcessStartInfo("mono", """" & Reflection.Assembly.GetExecutingAssembly().Location & """ " & path)
        start.UseShellExecute = False
        Using child As Diagnostics.Process = Diagnostics.Process.Start(start)
            ' A child that hangs is ended, so that it holds no output pipe of the run.
            Dim ended As Boolean = child.WaitForExit(60000)
            If Not ended Then child.Kill()
            Assert.True(ended)
            ' The child must both end within 60 seconds and exit with code 0.
            Assert.Equal(0, child.ExitCode)
        End Using
        ' Only the paths that reach the main window log in; for example "login-close" has no
        ' "main" and is skipped, while "account-main-close" is checked.
        If path.Contains("main") Then
            ' Logging in set On; Logout set it Off again before the process ended.
            Assert.Equal("Off", Db.Sql("select SiteWebIcoStats from MyWebSite where SiteID = @p0", 1))
        End If
    End Sub

    <Fact>
    Sub ChatCode_ShowsBothScriptTags()
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                main.网站洽谈代码ToolStripMenuItem.PerformClick()
                Dim code As Webcode = OpenForm(Of Webcode)()
                ' Both tags join the SystemUrl setting, site 1 and the user WebMaster; only the
                ' page name differs.
                Assert.Equal("<script src=""http://localhost/webcall/CallClient.aspx?site=1&CallUN=WebMaster""></script>", code.Tb_ClientCode.Text)
                Assert.Equal("<script src=""http://localhost/webcall/ServiceCallState.aspx?site=1&CallUN=WebMaster""></script>", code.Tb_ServiceCode.Text)
                code.Button1.PerformClick()
                Assert.True(code.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Tray_MainWindowMinimizesToTrayAndComesBack()
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' Minimizing hides the window without a direct call, so the test waits for it.
                main.WindowState = FormWindowState.Minimized
                Assert.True(WaitFor(Function() Not main.Visible))
                ' The tray double-click and the 洽谈室主界面 item are two ways back, each tried after a
                ' fresh minimize.
                Raise(main.MyNotifyIcon, "OnDoubleClick", EventArgs.Empty)
                Assert.True(main.Visible)
                main.WindowState = FormWindowState.Minimized
                Assert.True(WaitFor(Function() Not main.Visible))
                main.洽谈室主界面ToolStripMenuItem.PerformClick()
                Assert.True(main.Visible)
            End Sub)
    End Sub
End Class
