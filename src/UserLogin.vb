Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class UserLogin
    ''' <summary>
    ''' Name of the file of remembered login names, one per line, relative to the working directory;
    ''' Loginuserlist reads it into the username dropdown and LoginUserAdd appends to it after a
    ''' successful login.
    ''' </summary>
    Dim path As String = "log.ini"

#Region "#变更该窗体的大小移动,可最小化到任务栏"
    ''' <summary>
    ''' Any resize snaps back to 260 by 320, and minimizing hides the form, so it comes back only
    ''' through the tray icon double-click.
    ''' </summary>
    Private Sub UserLogin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Width = 260
        Me.Height = 320
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Closing this form ends the whole process: MyCall.BeforeExit runs first, then
    ''' Environment.Exit(0) stops every open form, including the caller list opened at login.
    ''' </summary>
    Private Sub UserLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MyCall.BeforeExit()
        Me.Dispose()
        Environment.Exit(0)
    End Sub

    Private Sub UserLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Me.Text = "用户登陆"
        ' Both icon paths are relative to the working directory; a missing file makes the Icon
        ' constructor throw during load.
        Me.Icon = New System.Drawing.Icon("MyIco\call.ico")
        Me.MyNotifyIcon.Icon = New System.Drawing.Icon("MyIco\Off.ico")
        '变换Logo
        Me.Pb_loginimage.ImageLocation = MyWebSystemSetting.WebInfo("SystemWinformLogin_LinkImage")

        Tb_username.Focus()


        ' Fills the username dropdown with names saved by earlier successful logins.
        Call Loginuserlist()
    End Sub
    Sub New()
        InitializeComponent()
        Me.SkinEngine1.SkinAllForm = True
        Me.SkinEngine1.SkinFile = "SSK\DiamondBlue.ssk"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MyCall.OpenUrl("http://www.studio.example/Onlinechat_reg.asp")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            Button1.Enabled = False
            Button2.Enabled = False
            Lb_error.Text = "正在登陆..."
            Lb_error.ForeColor = Color.Black

            Dim loginname As String = Trim(Tb_username.Text)
            Dim loginpwd As String = Trim(Tb_password.Text)
            Dim siteloginstats As String
            ' A checked box stores "Off" in SiteWebIcoStats and an unchecked box stores "On"; the
            ' value is written only after the password and block checks pass.
            If Cb_SiteWebIcoStats.Checked = True Then
                siteloginstats = "Off"
            Else
                siteloginstats = "On"
            End If

            Dim conloginuser As New SqlConnection(MyCall.connstring)
            conloginuser.Open()
            Dim cmdloginuser As New SqlCommand("select SiteID,SiteLoginPassword,SiteLoginState from MyWebSite where SiteLoginName=@SiteLoginName", conloginuser)
            cmdloginuser.Parameters.AddWithValue("@SiteLoginName", loginname)
            Dim drloginuser As SqlDataReader = cmdloginuser.ExecuteReader
            ' Only the first matching row is read, so any later rows with the same login name are
            ' ignored.
            If drloginuser.HasRows Then
                drloginuser.Read()
                ' The trimmed input is compared directly with the stored value.
                If loginpwd = drloginuser.Item("SiteLoginPassword") Then
                    ' A SiteLoginState of 1 blocks the account; any other value lets the login
                    ' proceed.
                    If drloginuser.Item("SiteLoginState") = 1 Then
                        Button1.Enabled = True
                        Button2.Enabled = True
                        Lb_error.Text = "您的帐户被封锁"
                        Lb_error.ForeColor = Color.Red
                    Else
                        '更新登陆状态
                        Dim coneditsitets As New SqlConnection(MyCall.connstring)
                        coneditsitets.Open()
                        ' The update uses a second connection because the first one is still busy
                        ' with the open reader.
                        Dim cmdeditsitets As New SqlCommand("update MyWebSite set SiteWebIcoStats=@SiteWebIcoStats where SiteLoginName=@SiteLoginName", coneditsitets)
                        cmdeditsitets.Parameters.AddWithValue("@SiteWebIcoStats", siteloginstats)
                        cmdeditsitets.Parameters.AddWithValue("@SiteLoginName", loginname)
                        cmdeditsitets.ExecuteNonQuery()
                        cmdeditsitets = Nothing
                        coneditsitets.Close()
                        coneditsitets = Nothing
                        Me.Hide()
                        Me.MyNotifyIcon.Visible = False
                        ''传递window值无效 只能进行顺序创建
                        Dim fmcallsitelist As New Fm_Calluserlist
                        ' SiteID is read from the reader, which is still open at this point; this
                        ' form is passed in as well, and the tray icon moves to the new form.
                        fmcallsitelist.Defaultfm(Me, drloginuser.Item("SiteID"))
                        fmcallsitelist.Show()
                        fmcallsitelist.WindowState = FormWindowState.Normal
                        fmcallsitelist.MyNotifyIcon.Visible = True


                        ' The name is recorded only after a full successful login.
                        Call LoginUserAdd(loginname)
                    End If

                Else
                    Button1.Enabled = True
                    Button2.Enabled = True
                    Lb_error.Text = "登陆密码错误"
                    Lb_error.ForeColor = Color.Red
                End If
            Else
                Button1.Enabled = True
                Button2.Enabled = True
                Lb_error.Text = "此帐户为无效用户"
                Lb_error.ForeColor = Color.Red
            End If

            drloginuser.Close()
            drloginuser = Nothing
            cmdloginuser = Nothing
            conloginuser.Close()
            conloginuser = Nothing
        Catch ex As Exception
            ' Any exception, whether from the database or from opening the next form, is reported
            ' as a network problem, and both buttons are re-enabled so the user can retry.
            Button1.Enabled = True
            Button2.Enabled = True
            Lb_error.Text = "请检查您的网络连接"
            Lb_error.ForeColor = Color.Red
        End Try

    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click

        ' Me.Close raises UserLogin_FormClosing, which exits the process.
        Me.Close()
        Fm_Calluserlist.Close()
    End Sub





    Private Sub MyNotifyIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyNotifyIcon.DoubleClick
        Me.Show()
        Me.Activate()
        Me.WindowState = FormWindowState.Normal
        ' Restores the form after a minimize has hidden it into the tray.
        MyCall.ShowWhenRestored(Me)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MyCall.OpenUrl("http://www.studio.example/")
    End Sub

    Private Sub Pb_loginimage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pb_loginimage.Click
        MyCall.OpenUrl(MyWebSystemSetting.WebInfo("SystemWinformLogin_LinkUrl"))
    End Sub

    ''' <summary>
    ''' Adds each line as a dropdown item without removing duplicates; LoginUserAdd keeps the file
    ''' free of repeats instead.
    ''' </summary>
    Public Sub Loginuserlist()
        Dim sr As System.IO.TextReader
        If System.IO.File.Exists(path) Then
            sr = New System.IO.StreamReader(path, True)
            While sr.Peek > 0
                Tb_username.Items.Add(sr.ReadLine())
            End While
            sr.Close()
            sr = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The scan stops on an exact match, so recordstr equals t only when t is already listed;
    ''' otherwise it holds the last line read, or "" if the file is missing or empty. For a file
    ''' holding "a" and "b", t = "c" leaves recordstr = "b", so "c" is appended.
    ''' </summary>
    Private Sub LoginUserAdd(ByVal t)
        Dim sr As System.IO.TextReader
        Dim recordstr As String
        recordstr = ""
        If System.IO.File.Exists(path) Then
            sr = New System.IO.StreamReader(path, True)
            While sr.Peek > 0
                recordstr = sr.ReadLine()
                If recordstr = t Then Exit While
            End While
            sr.Close()
            sr = Nothing
        End If
        ' Append mode creates the file if it is missing, so the first login also creates log.ini.
        Dim sw As New System.IO.StreamWriter(path, True)
        If recordstr <> t Then
            sw.WriteLine(t)
        End If
        sw.Close()
        sw = Nothing
    End Sub

End Class
