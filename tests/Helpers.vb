<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The SQL Server stand-in (stubs/TdsServer) run in this process on 127.0.0.1:1433, where WebCall's
''' connection string points, over a database file of its own.
''' </summary>
Friend Module Db
    Private listener As Net.Sockets.TcpListener

    Sub StartServer()
        If listener Is Nothing Then listener = TdsServer.TdsServer.Start(Path.Combine(Path.GetTempPath(), "webcall-tests-" & Diagnostics.Process.GetCurrentProcess().Id & ".db"), 1433)
    End Sub

    ''' <summary>Takes the database out of reach: no new connection, none left in the pool.</summary>
    Sub StopServer()
        listener.Stop()
        listener = Nothing
        SqlConnection.ClearAllPools()
    End Sub

    ''' <summary>Brings it back, with new pools: a pool that failed to connect goes on failing a while.</summary>
    Sub RestartServer()
        StartServer()
        SqlConnection.ClearAllPools()
    End Sub

    ''' <summary>The shipped setting row; site 1 "owner"/"secret" (Off), site 2 "locked"/"pw" (blocked); no calls.</summary>
    Sub Reset()
        StartServer()
        Sql("delete from MyWebCall; delete from MyWebSite; delete from MyWebSetting")
        Sql("insert into MyWebSetting (SystemUrl, SystemWinformLogin_LinkImage, SystemWinformLogin_LinkUrl, SystemIcoCountClient) values (@p0, @p1, @p2, @p3)",
            "http://localhost/webcall/", "http://localhost/webcall/images/login.gif", "http://localhost/webcall/", 5)
        Sql("insert into MyWebSite (SiteID, SiteLoginName, SiteLoginPassword, SiteContactTrueName, SiteContactTel, SiteContactMail, SiteWebName, SiteWebURL, SiteWebURL_BK, SiteWebUpFile, SiteCallIsSendMail, SiteWebIcoClient) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11)",
            1, "owner", "secret", "张三", "010-1234", "owner@site.example", "我的网站", "http://site.example/", "http://bk.site.example/", 1, 1, 2)
        Sql("insert into MyWebSite (SiteID, SiteLoginName, SiteLoginPassword, SiteLoginState) values (@p0, @p1, @p2, @p3)", 2, "locked", "pw", 1)
    End Sub

    ''' <summary>Runs a statement through SqlClient, values bound as @p0, @p1 ...; gives the first value it returns.</summary>
    Function Sql(text As String, ParamArray values As Object()) As Object
        Using connection As New SqlConnection(Global.WebCall.MyCall.connstring()), command As New SqlCommand(text, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function
End Module

Friend Module Ui
    ''' <summary>The program's default form instances; they belong to the thread that asks for them.</summary>
    ReadOnly Property Forms As Global.WebCall.My.MyProject.MyForms
        Get
            Return Global.WebCall.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs a test on a new STA thread, the program's UI thread, so it starts with new forms.</summary>
    Sub Run(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Lets the forms and their timers work until the condition holds or the seconds pass.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>Does the action, closing the message box it shows; gives "caption: text", or Nothing if none came.</summary>
    Function MsgBoxOf(action As Action) As String
        Dim shown As String = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not f.InvokeRequired).ToArray()
                                       Dim text As Reflection.FieldInfo = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If text IsNot Nothing Then
                                           shown = box.Text & ": " & CStr(text.GetValue(box))
                                           box.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return shown
    End Function

    ''' <summary>The newest open form of that type on this thread, or Nothing (Mono lists closed ones too).</summary>
    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Where(Function(f) Not f.IsDisposed AndAlso Not f.InvokeRequired).LastOrDefault()
    End Function

    ''' <summary>A form's control or menu item, by the name it has in the designer.</summary>
    Function Designed(Of T)(form As Form, name As String) As T
        Return CType(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), T)
    End Function

    ''' <summary>Shows the login window as My.Application does and logs in; gives the main window, if one opened.</summary>
    Function LogIn(name As String, password As String) As Global.WebCall.Fm_Calluserlist
        Dim window As Global.WebCall.UserLogin = Forms.UserLogin
        window.Show()
        window.Tb_username.Text = name
        window.Tb_password.Text = password
        window.Button1.PerformClick()
        Return OpenForm(Of Global.WebCall.Fm_Calluserlist)()
    End Function

    ''' <summary>Raises a control's event the way a click does (OnClick, OnLinkClicked ...).</summary>
    Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub
End Module
