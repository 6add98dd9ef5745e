Imports WebCall

''' <summary>系统设置 (MyAccount).</summary>
Public Class AccountTests
    ''' <summary>
    ''' Logs in as site 1, which Db.Reset seeds as owner/secret, and clicks the main window's
    ''' 系统设置ToolStripMenuItem1; the result is the newest open MyAccount on this thread, or Nothing
    ''' if the click opened none.
    ''' </summary>
    Private Shared Function OpenAccount() As MyAccount
        Dim main As Fm_Calluserlist = LogIn("owner", "secret")
        main.系统设置ToolStripMenuItem1.PerformClick()
        Return OpenForm(Of MyAccount)()
    End Function

    <Fact>
    Sub Account_ShowsTheSiteRecord()
        Db.Reset()
        Run(Sub()
                Dim account As MyAccount = OpenAccount()
                ' The expected texts are the site-1 row that Db.Reset inserts; SiteWebUpFile is 1
                ' there and shows as 允许, while SiteWebUpFile_OpenClient is not set by the insert.
                Assert.Equal("1", account.Lb_SiteID.Text)
                Assert.Equal("owner", account.Lb_LoginName.Text)
                Assert.Equal("张三", account.Tb_SiteContactTrueName.Text)
                Assert.Equal("010-1234", account.Tb_SiteContactTel.Text)
                Assert.Equal("owner@site.example", account.Tb_SiteContactMail.Text)
                Assert.Equal("我的网站", account.Tb_SiteWebName.Text)
                Assert.Equal("http://site.example/", account.Tb_SiteWebURL.Text)
                Assert.Equal("http://bk.site.example/", account.Tb_SiteWebURL_BK.Text)
                Assert.Equal("允许", account.Lb_SiteWebUpFile.Text)
                Assert.Equal("禁止", account.Lb_SiteWebUpFile_OpenClient.Text)
                Assert.True(account.Cb_SiteCallIsSendMail.Checked)
                ' The five styles 样式0 to 样式4 match SystemIcoCountClient = 5 in the seeded setting
                ' row; index 2 and the picture ending in /2.gif match SiteWebIcoClient = 2.
                Assert.Equal({"样式0", "样式1", "样式2", "样式3", "样式4"}, account.Cb_SiteWebIcoClient.Items.Cast(Of String)())
                Assert.Equal(2, account.Cb_SiteWebIcoClient.SelectedIndex)
                Assert.EndsWith("/2.gif", account.Pb_SiteWebIcoClient.ImageLocation)
                account.Button2.PerformClick()
                Assert.True(account.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Account_SavesTheChanges()
        Db.Reset()
        Run(Sub()
                Dim account As MyAccount = OpenAccount()
                account.Tb_SiteContactTel.Text = "020-5678"
                account.Cb_SiteCallIsSendMail.Checked = False
                ' The password box is not edited, so the save gives the plain success message and
                ' the window stays open.
                Assert.Equal("操作成功: 更新成功，请关闭窗口", MsgBoxOf(Sub() account.Button1.PerformClick()))
                Assert.False(account.IsDisposed)
            End Sub)
        ' These reads run after Run has joined the UI thread, so the save has finished; the icon
        ' style is still 2 and the password still "secret" because only the telephone and the mail
        ' box were changed.
        Assert.Equal("020-5678", Db.Sql("select SiteContactTel from MyWebSite where SiteID = @p0", 1))
        Assert.Equal(2, Db.Sql("select SiteWebIcoClient from MyWebSite where SiteID = @p0", 1))
        Assert.Equal(0, Db.Sql("select SiteCallIsSendMail from MyWebSite where SiteID = @p0", 1))
        Assert.Equal("secret", Db.Sql("select SiteLoginPassword from MyWebSite where SiteID = @p0", 1))
    End Sub

    <Theory>
    <InlineData("SiteContactTrueName", "联系人不能为空")>
    <InlineData("SiteContactTel", "联系电话不能为空")>
    <InlineData("SiteContactMail", "电子邮箱不能为空")>
    <InlineData("SiteWebName", "网站名称不能为空")>
    <InlineData("SiteWebURL", "网站域名不能为空")>
    Sub Account_RequiresEachField(field As String, message As String)
        Db.Reset()
        Dim before As Object = Db.Sql("select " & field & " from MyWebSite where SiteID = @p0", 1)
        Run(Sub()
                Dim account As MyAccount = OpenAccount()
                ' The field is known only as a string here, so the box is found through Designed
                ' by its designer name, e.g. "SiteWebName" gives Tb_SiteWebName.
                Dim box As TextBox = Designed(Of TextBox)(account, "Tb_" & field)
                box.Text = ""
                ' In every case except the telephone one, the telephone gets a new value as well,
                ' so the later check that it is still 010-1234 shows the save was refused as a
                ' whole, not just for the empty field.
                account.Tb_SiteContactTel.Text = If(field = "SiteContactTel", "", "020-5678")
                Assert.Equal("错误: " & message, MsgBoxOf(Sub() account.Button1.PerformClick()))
            End Sub)
        Assert.Equal(before, Db.Sql("select " & field & " from MyWebSite where SiteID = @p0", 1))
        Assert.Equal("010-1234", Db.Sql("select SiteContactTel from MyWebSite where SiteID = @p0", 1))
    End Sub

    <Fact>
    Sub Account_NewPasswordReturnsToLoginWindow()
        Db.Reset()
        Run(Sub()
                Dim account As MyAccount = OpenAccount()
                ' A new password changes the outcome: the account window is disposed and the login
                ' window comes back with both of its boxes emptied.
                account.Tb_SiteLoginPassword.Text = "newpw"
                Assert.Equal("操作成功: 密码及其它信息更新成功，请重新登陆", MsgBoxOf(Sub() account.Button1.PerformClick()))
                Assert.True(account.IsDisposed)
                Assert.True(Forms.UserLogin.Visible)
                Assert.Equal("", Forms.UserLogin.Tb_username.Text)
                Assert.Equal("", Forms.UserLogin.Tb_password.Text)
            End Sub)
        Assert.Equal("newpw", Db.Sql("select SiteLoginPassword from MyWebSite where SiteID = @p0", 1))
    End Sub

    <Fact>
    Sub Account_UnknownSiteIsADataError()
        Db.Reset()
        Run(Sub()
                Dim main As Fm_Calluserlist = LogIn("owner", "secret")
                ' The row is deleted after login, so the site record can no longer be found; this
                ' test clicks 系统设置ToolStripMenuItem, not the item ending in 1 that OpenAccount
                ' uses.
                Db.Sql("delete from MyWebSite where SiteID = @p0", 1)
                Assert.Equal("错误: 数据错误", MsgBoxOf(Sub() main.系统设置ToolStripMenuItem.PerformClick()))
                Assert.Null(OpenForm(Of MyAccount)())
            End Sub)
    End Sub
End Class
