Public Class MyCall
    ''' <summary>
    ''' MyWebSystemSetting.WebInfo opens its connection with this string.
    ''' </summary>
    Public Shared Function connstring()
        Dim constring As String
        constring = "server=203.0.113.10;database=sq_mycall;uid=sq_mycall;pwd=YOUR_PASSWORD"
        Return constring
    End Function
End Class
