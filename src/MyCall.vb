Public Class MyCall
    ''' <summary>
    ''' MyWebSystemSetting.WebInfo opens its connection with this string.
    ''' </summary>
    Public Shared Function connstring()
        Dim constring As String
        constring = My.Settings.ConnString
        Return constring
    End Function
End Class
