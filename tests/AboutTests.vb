Public Class AboutTests
    <Fact>
    Sub About_OpensWithIconAndLogo()
        Run(Sub()
                Dim about As Global.WebCall.Aboutme = Forms.Aboutme
                about.Show()
                Assert.Equal("关于即时通V3.0", about.Text)
                Assert.Equal(16, about.Icon.Width)
                Assert.Equal("MyImages\Logo_Color.gif", about.Pb_logo.ImageLocation)
            End Sub)
    End Sub
End Class
