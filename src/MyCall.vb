Public Class MyCall
    ''' <summary>
    ''' MyWebSystemSetting.WebInfo opens its connection with this string.
    ''' </summary>
    Public Shared Function connstring()
        Dim constring As String
        constring = My.Settings.ConnString
        Return constring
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
End Class
