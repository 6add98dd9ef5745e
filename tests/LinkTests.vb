Imports WebCall

''' <summary>Each link opens its address in the desktop's browser.</summary>
Public Class LinkTests
    ''' <summary>
    ''' The file is named after the process id; the fake browser appends each address it gets to it
    ''' as one line.
    ''' </summary>
    Private Shared ReadOnly Opened As String = Path.Combine(Path.GetTempPath(), "webcall-opened-" & Diagnostics.Process.GetCurrentProcess().Id & ".txt")

    ''' <summary>The desktop's browser is an xdg-open of the test's own, first on PATH, that writes down its address.</summary>
    Shared Sub New()
        ' Writes a shell script named xdg-open into a temporary folder of this process, makes it
        ' executable and puts that folder first on PATH, so that an xdg-open run by the program
        ' finds this script before the desktop's own.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "webcall-browser-" & Diagnostics.Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(folder)
        Dim browser As String = Path.Combine(folder, "xdg-open")
        ' The script writes its first argument followed by a newline; the test waits for that
        ' newline, so a half-written address is never read.
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & Opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    <Theory>
    <InlineData("register", "http://www.studio.example/Onlinechat_reg.asp")>
    <InlineData("login team", "http://www.studio.example/")>
    <InlineData("login picture", "http://localhost/webcall/")>
    <InlineData("about team", "http://www.studio.example/")>
    <InlineData("about logo", "http://www.studio.example/")>
    <InlineData("support", "http://www.support.example/")>
    Sub Link_OpensItsAddress(link As String, address As String)
        Db.Reset()
        ' Deleted first so that an address written in an earlier case is not taken for this one.
        File.Delete(Opened)
        Run(Sub()
                Dim window As UserLogin = Forms.UserLogin
                window.Show()
                Select Case link
                    Case "register" : window.Button2.PerformClick()
                    ' LinkLabel has no PerformClick, so its non-public OnLinkClicked is called
                    ' through Raise with the label's first link.
                    Case "login team" : Raise(window.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(window.LinkLabel1.Links(0)))
                    Case "login picture" : Raise(window.Pb_loginimage, "OnClick", EventArgs.Empty)
                    Case "support" : LogIn("owner", "secret").技术在线ToolStripMenuItem.PerformClick()
                    Case Else
                        LogIn("owner", "secret").关于WebCallV30ToolStripMenuItem.PerformClick()
                        Dim about As Aboutme = Forms.Aboutme
                        If link = "about team" Then
                            Raise(about.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.LinkLabel1.Links(0)))
                        Else
                            Raise(about.Pb_logo, "OnClick", EventArgs.Empty)
                        End If
                End Select
            End Sub)
        ' The browser runs as a separate process, so the test polls for up to WaitFor's default of
        ' 5 seconds.
        Assert.True(WaitFor(Function() File.Exists(Opened) AndAlso File.ReadAllText(Opened).EndsWith(vbLf)))
        ' TrimEnd drops the trailing newline; if more than one address had been written, the
        ' comparison would fail.
        Assert.Equal(address, File.ReadAllText(Opened).TrimEnd())
    End Sub
End Class
