''' <summary>
''' About dialog that sets its caption, icon and logo on load, pins its size to 300 by 148 on every
''' resize, and sends clicks on the link or the logo to the same web address through MyCall.OpenUrl.
''' </summary>
Public Class Aboutme
    Private Sub Aboutme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "关于即时通V3.0"
        ' These relative paths resolve against the current working directory, and the Icon
        ' constructor throws if the file cannot be read.
        Me.Icon = New System.Drawing.Icon("MyIco\call.ico")
        Me.Pb_logo.ImageLocation = "MyImages\Logo_Color.gif"
    End Sub

    Private Sub Aboutme_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Setting the size inside the Resize handler undoes any resize, so the dialog keeps this
        ' fixed size.
        Me.Width = 300
        Me.Height = 148
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MyCall.OpenUrl("http://www.studio.example/")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pb_logo.Click
        ' Clicking the logo does the same thing as clicking the link.
        MyCall.OpenUrl("http://www.studio.example/")
    End Sub
End Class
