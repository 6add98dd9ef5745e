''' <summary>
''' WebCall.Tests.exe run as a child process by the exit tests: it runs the program's login window
''' as My.Application does, takes the exit path named by its argument in the window's message loop,
''' and returns 3 if it outlives it.
''' </summary>
Module ChildProcess
    <STAThread>
    Function Main(args As String()) As Integer
        Dim window As Global.WebCall.UserLogin = Forms.UserLogin
        AddHandler window.Shown, Sub()
                                     TakeExitPath(window, args(0))
                                     WaitFor(Function() False, 2)
                                     Application.ExitThread()
                                 End Sub
        Application.Run(window)
        Return 3
    End Function

    Private Sub TakeExitPath(window As Global.WebCall.UserLogin, path As String)
        Select Case path
            Case "login-menu" : window.退出ToolStripMenuItem.PerformClick()
            Case "login-close" : window.Close()
            Case Else
                Dim mainWindow As Global.WebCall.Fm_Calluserlist = LogIn("owner", "secret")
                Select Case path
                    Case "main-tray" : mainWindow.退出ToolStripMenuItem.PerformClick()
                    Case "main-menu" : mainWindow.退出ToolStripMenuItem1.PerformClick()
                    Case "main-close" : mainWindow.Close()
                    Case "account-main-close"
                        ' A new password shows the login window and its tray icon again beside the main window.
                        mainWindow.系统设置ToolStripMenuItem1.PerformClick()
                        Dim account As Global.WebCall.MyAccount = OpenForm(Of Global.WebCall.MyAccount)()
                        account.Tb_SiteLoginPassword.Text = "newpw"
                        MsgBoxOf(Sub() account.Button1.PerformClick())
                        mainWindow.Close()
                End Select
        End Select
    End Sub
End Module
