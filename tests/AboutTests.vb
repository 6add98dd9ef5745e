Public Class AboutTests
    <Fact>
    Sub About_OpensWithIconAndLogo()
        Run(Sub()
                Dim about As Global.WebCall.Aboutme = Forms.Aboutme
                about.Show()
                Assert.Equal("关于即时通V3.0", about.Text)
                Assert.Equal(16, about.Icon.Width)
                Assert.Equal("MyImages\Logo_Color.gif", about.Pb_logo.ImageLocation)
                ' Closing disposes the window itself, so My.Forms makes a new one for the next 关于.
                about.Close()
                Assert.True(about.IsDisposed)
            End Sub)
    End Sub
End Class
