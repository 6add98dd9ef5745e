''' <summary>
''' Form that displays two script tags for copying, built from the configured system URL and the
''' current site id. Load reads siteid, so defaultfm must set it before the form is shown.
''' </summary>
Public Class Webcode
    Private fm As Fm_Calluserlist
    Private siteid As String
    Private Sub Webcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "网站代码"
        Me.Width = 525
        Me.Height = 410
        Me.Icon = New Icon("MyIco\call.ico")
        Dim SystemUrl As String = MyWebSystemSetting.WebInfo("SystemUrl")
        ' The page name is appended to SystemUrl with no separator. The site id and the fixed
        ' CallUN value go into the query string.
        Tb_ClientCode.Text = "<script src=" & """" & SystemUrl & "CallClient.aspx?site=" & siteid & "&CallUN=WebMaster""></script>"
        Tb_ServiceCode.Text = "<script src=" & """" & SystemUrl & "ServiceCallState.aspx?site=" & siteid & "&CallUN=WebMaster""></script>"

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any resize is undone, so the form stays at 525 by 410.
    ''' </summary>
    Private Sub Webcode_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Width = 525
        Me.Height = 410
    End Sub

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        defaultfm(fm, siteid)
    End Sub

    Public Sub defaultfm(ByVal myfm As Object, ByVal mysite As Object)
        fm = myfm
        siteid = mysite
    End Sub
End Class
