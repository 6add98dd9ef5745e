''' <summary>MyWebSystemSetting.WebInfo, through the SQL Server stand-in.</summary>
Public Class WebInfoTests
    <Fact>
    Sub WebInfo_ReadsTheSettingRowOrGivesEmpty()
        Db.Reset()
        ' Values come back as text, so the numeric setting reads "5".
        Assert.Equal("http://localhost/webcall/", Global.WebCall.MyWebSystemSetting.WebInfo("SystemUrl"))
        Assert.Equal("5", Global.WebCall.MyWebSystemSetting.WebInfo("SystemIcoCountClient"))
        ' A column that exists but holds null reads as ""; the Finally drops it again.
        Db.Sql("alter table MyWebSetting add SystemNote nvarchar(200) null")
        Try
            Assert.Equal("", Global.WebCall.MyWebSystemSetting.WebInfo("SystemNote"))
        Finally
            Db.Sql("alter table MyWebSetting drop column SystemNote")
        End Try
        ' With no setting row at all, WebInfo also gives "".
        Db.Sql("delete from MyWebSetting")
        Assert.Equal("", Global.WebCall.MyWebSystemSetting.WebInfo("SystemUrl"))
    End Sub
End Class
