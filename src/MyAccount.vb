''' <summary>
''' Account-settings window that loads one MyWebSite row into labels, text boxes, a check box and an
''' icon-style combo box, then writes the edited values back with a parameterised UPDATE. Load fills
''' the controls, and picking a combo entry drives the preview picture through the
''' SelectedIndexChanged handler. Saving with a new password sends the user back to the UserLogin
''' form and closes this form and Fm_Calluserlist. The siteid field keys both the SELECT and the
''' UPDATE.
''' </summary>
Public Class MyAccount
    Dim fm As Fm_Calluserlist
    Dim siteid As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub MyAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "帐户设置"
        Me.Width = 427
        Me.Height = 427
        ' The icon path is relative, so it resolves against the process working directory.
        Me.Icon = New Drawing.Icon("MyIco\call.ico")

        Dim cmd As SqlClient.SqlCommand
        Dim conn As New SqlClient.SqlConnection(connstring())
        conn.Open()
        cmd = New SqlClient.SqlCommand("select * from MyWebSite where SiteID=@SiteID", conn)
        cmd.Parameters.AddWithValue("@SiteID", If(siteid, ""))
        Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If reader.HasRows Then
            reader.Read()
            Lb_SiteID.Text = reader.Item("SiteID")
            Lb_LoginName.Text = reader.Item("SiteLoginName")
            Tb_SiteContactTrueName.Text = reader.Item("SiteContactTrueName")
            Tb_SiteContactTel.Text = reader.Item("SiteContactTel")
            Tb_SiteContactMail.Text = reader.Item("SiteContactMail")
            Tb_SiteWebName.Text = reader.Item("SiteWebName")
            Tb_SiteWebURL.Text = reader.Item("SiteWebURL")
            Tb_SiteWebURL_BK.Text = reader.Item("SiteWebURL_BK")

            ' The upload flags are compared with 1, so any other stored value shows the second
            ' label.
            If reader.Item("SiteWebUpFile") = 1 Then
                Lb_SiteWebUpFile.Text = "允许"
            Else
                Lb_SiteWebUpFile.Text = "禁止"
            End If

            If reader.Item("SiteWebUpFile_OpenClient") = 1 Then
                Lb_SiteWebUpFile_OpenClient.Text = "允许"
            Else
                Lb_SiteWebUpFile_OpenClient.Text = "禁止"
            End If

            ' The check box is only ever set here, never cleared, so it keeps its designer default
            ' unless the flag is 1.
            If reader.Item("SiteCallIsSendMail") = 1 Then
                Cb_SiteCallIsSendMail.Checked = True
            End If

            Dim i As Integer
            Dim myIco As String = reader.Item("SiteWebIcoClient")
            ' Adds one "样式n" item per configured icon style. The stored value is compared as text
            ' with each index. For example, with a count of 3 and a stored "1", the items are 样式0
            ' to 样式2 and index 1 is selected. Selecting it also fires the preview handler.
            For i = 0 To MyWebSystemSetting.WebInfo("SystemIcoCountClient") - 1
                Cb_SiteWebIcoClient.Items.Add("样式" & i)

                If i.ToString() = myIco Then
                    Cb_SiteWebIcoClient.SelectedIndex = i
                End If
            Next
        Else
            ' When no row matches, Close is called from inside Load. The reader and connection are
            ' still closed below, because execution continues after this branch.
            MsgBox("数据错误", MsgBoxStyle.OkCancel, "错误")
            Close()
        End If

        reader.Close()
        reader = Nothing
        cmd = Nothing
        conn.Close()
        conn = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim mypassword As String = Tb_SiteLoginPassword.Text
        Dim mySiteContactTrueName As String = Tb_SiteContactTrueName.Text
        ' Fields are checked in form order. The first empty one gets focus and the save stops
        ' before any connection is opened.
        If mySiteContactTrueName = "" Then
            MsgBox("联系人不能为空", MsgBoxStyle.OkOnly, "错误")
            Tb_SiteContactTrueName.Focus()
            Exit Sub
        End If

        Dim mySiteContactTel As String = Tb_SiteContactTel.Text
        If mySiteContactTel = "" Then
            MsgBox("联系电话不能为空", MsgBoxStyle.OkOnly, "错误")
            Tb_SiteContactTel.Focus()
            Exit Sub
        End If

        Dim mySiteContactMail As String = Tb_SiteContactMail.Text
        If mySiteContactMail = "" Then
            MsgBox("电子邮箱不能为空", MsgBoxStyle.OkOnly, "错误")
            Tb_SiteContactMail.Focus()
            Exit Sub
        End If

        Dim mySiteWebName As String = Tb_SiteWebName.Text
        If mySiteWebName = "" Then
            MsgBox("网站名称不能为空", MsgBoxStyle.OkOnly, "错误")
            Tb_SiteWebName.Focus()
            Exit Sub
        End If

        Dim mySiteWebURL As String = Tb_SiteWebURL.Text
        If mySiteWebURL = "" Then
            MsgBox("网站域名不能为空", MsgBoxStyle.OkOnly, "错误")
            Tb_SiteWebURL.Focus()
            Exit Sub
        End If

        Dim mySiteWebURL_BK As String = Tb_SiteWebURL_BK.Text
        ' SelectedIndex is converted to a string, so with nothing selected the value saved is
        ' "-1".
        Dim mySiteWebIcoClient As String = Cb_SiteWebIcoClient.SelectedIndex

        Dim mySiteCallIsSendMail As Integer
        If Cb_SiteCallIsSendMail.Checked Then
            mySiteCallIsSendMail = 1
        Else
            mySiteCallIsSendMail = 0
        End If

        Dim conn As New SqlClient.SqlConnection(connstring())
        conn.Open()

        Dim savesql As String = "update MyWebSite set SiteContactTrueName=@SiteContactTrueName"

        ' The password column joins the SET list only when a new password was typed. A blank box
        ' leaves the stored password unchanged. The parameter test further down must use the same
        ' condition so the placeholder and the parameter always appear together.
        If mypassword <> "" Then
            savesql = savesql & ",SiteLoginPassword=@SiteLoginPassword"
        End If

        savesql = savesql & ",SiteContactTel=@SiteContactTel"
        savesql = savesql & ",SiteContactMail=@SiteContactMail"
        savesql = savesql & ",SiteWebName=@SiteWebName"
        savesql = savesql & ",SiteWebURL=@SiteWebURL"
        savesql = savesql & ",SiteWebURL_BK=@SiteWebURL_BK"
        savesql = savesql & ",SiteWebIcoClient=@SiteWebIcoClient"
        savesql = savesql & ",SiteCallIsSendMail=@SiteCallIsSendMail"
        savesql = savesql & " where SiteID=@SiteID"

        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(savesql, conn)
        cmd.Parameters.AddWithValue("@SiteContactTrueName", mySiteContactTrueName)
        If mypassword <> "" Then
            cmd.Parameters.AddWithValue("@SiteLoginPassword", mypassword)
        End If
        cmd.Parameters.AddWithValue("@SiteContactTel", mySiteContactTel)
        cmd.Parameters.AddWithValue("@SiteContactMail", mySiteContactMail)
        cmd.Parameters.AddWithValue("@SiteWebName", mySiteWebName)
        cmd.Parameters.AddWithValue("@SiteWebURL", mySiteWebURL)
        cmd.Parameters.AddWithValue("@SiteWebURL_BK", mySiteWebURL_BK)
        cmd.Parameters.AddWithValue("@SiteWebIcoClient", mySiteWebIcoClient)
        ' The mail flag is sent as the text "1" or "0".
        cmd.Parameters.AddWithValue("@SiteCallIsSendMail", CStr(mySiteCallIsSendMail))
        cmd.Parameters.AddWithValue("@SiteID", If(siteid, ""))
        cmd.ExecuteNonQuery()
        cmd = Nothing

        conn.Close()
        conn = Nothing

        ' A password change forces a new login. The login form is shown with cleared fields and
        ' its tray icon made visible, and then this form and the Fm_Calluserlist default instance
        ' are closed.
        If mypassword <> "" Then
            MsgBox("密码及其它信息更新成功，请重新登陆", MsgBoxStyle.OkOnly, "操作成功")

            UserLogin.Show()
            UserLogin.Tb_username.Text = ""
            UserLogin.Tb_password.Text = ""
            UserLogin.MyNotifyIcon.Visible = True

            Me.Close()
            Fm_Calluserlist.Close()
        Else
            MsgBox("更新成功，请关闭窗口", MsgBoxStyle.OkOnly, "操作成功")
            Me.Refresh()
        End If

    End Sub

    Private Sub Cb_SiteWebIcoClient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_SiteWebIcoClient.SelectedIndexChanged
        ' The preview image is loaded from a remote folder by index. For example, index 2 requests
        ' "2.gif".
        Pb_SiteWebIcoClient.ImageLocation = "http://www.callservice.example/ServiceUserImages/OnlineState_Client/" & Cb_SiteWebIcoClient.SelectedIndex & ".gif"
    End Sub

    Private Sub MyAccount_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Resetting the size on every resize keeps the window fixed at the same 427 by 427 set in
        ' Load.
        Me.Width = 427
        Me.Height = 427
    End Sub

    Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' At this point fm and siteid have not been assigned anything else, so defaultfm receives
        ' the fields' own current values.
        defaultfm(fm, siteid)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Sub defaultfm(ByVal sitefm As Object, ByVal site As Object)
        Me.fm = sitefm
        ' The Object parameter is converted implicitly to String on assignment.
        Me.siteid = site
    End Sub
End Class
