Public Class MyCall
    ''' <summary>
    ''' MyWebSystemSetting.WebInfo opens its connection with this string.
    ''' </summary>
    Public Shared Function connstring()
        Return My.Settings.ConnString
    End Function

    ''' <summary>
    ''' Opens an address in the desktop's browser. Mono's Process.Start does not hand an address to
    ''' xdg-open (it throws Win32Exception), so xdg-open is called itself when that happens.
    ''' </summary>
    Public Shared Sub OpenUrl(ByVal url As String)
        Try
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", """" & url & """")
        End Try
    End Sub

    ''' <summary>
    ''' Ends the tray icon's restore of a form. Under Mono, Show puts a form that was hidden minimized
    ''' back into the window manager's icon state, and its Resize handler hides it again: it is shown
    ''' once the manager has restored it.
    ''' </summary>
    Public Shared Sub ShowWhenRestored(ByVal fm As Form)
        Do While Not fm.Visible AndAlso fm.WindowState = FormWindowState.Minimized
            Application.DoEvents()
        Loop
        fm.Show()
    End Sub

    ''' <summary>
    ''' Readies the windows for Environment.Exit under Mono: a tray icon still shown is removed by its
    ''' finalizer through the stopped UI thread, which hangs with a system tray, and the login window,
    ''' shown again after a new password, throws in its finalizer (exit code 255) unless disposed.
    ''' </summary>
    Public Shared Sub BeforeExit()
        For Each fm As UserLogin In Application.OpenForms.OfType(Of UserLogin)().ToArray()
            fm.MyNotifyIcon.Visible = False
            fm.Dispose()
        Next
        For Each fm As Fm_Calluserlist In Application.OpenForms.OfType(Of Fm_Calluserlist)()
            fm.MyNotifyIcon.Visible = False
        Next
    End Sub
End Class
