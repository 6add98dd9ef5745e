''' <summary>
''' WebCall.Tests.exe run as a child process by the exit tests: it opens the program's login window
''' as My.Application does, takes the exit path named by its argument, and returns 3 if it outlives it.
''' </summary>
Module ChildProcess
    <STAThread>
    Function Main(args As String()) As Integer
        Dim window As Global.WebCall.UserLogin = Forms.UserLogin
        window.Show()
        Select Case args(0)
            Case "login-menu" : window.退出ToolStripMenuItem.PerformClick()
            Case "login-close" : window.Close()
            Case Else
                Dim mainWindow As Global.WebCall.Fm_Calluserlist = LogIn("owner", "secret")
                Select Case args(0)
                    Case "main-tray" : mainWindow.退出ToolStripMenuItem.PerformClick()
                    Case "main-menu" : mainWindow.退出ToolStripMenuItem1.PerformClick()
                    Case "main-close" : mainWindow.Close()
                End Select
        End Select
        WaitFor(Function() False, 2)
        Return 3
    End Function
End Module
