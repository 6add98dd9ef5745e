Imports System.Data.SqlClient
Public Class MyWebSystemSetting
    Public Shared Function WebInfo(ByVal useritem)
        Dim sqlCon As New SqlConnection(MyCall.connstring())
        sqlCon.Open()
        Dim CmdString As String
        ' Doubling each ] keeps the name one bracketed identifier, e.g. a]b becomes [a]]b].
        CmdString = "select [" & Replace(useritem, "]", "]]") & "] from MyWebSetting"
        Dim sqlCmd As New SqlCommand(CmdString, sqlCon)
        Dim returnitem As String
        Dim sdr As SqlDataReader = sqlCmd.ExecuteReader()
        ' Only the first row is read; no rows, or a null there, gives an empty string.
        If sdr.HasRows Then
            sdr.Read()
            returnitem = sdr.Item(0).ToString()
        Else
            returnitem = ""
        End If
        sdr.Close() : sdr = Nothing
        sqlCmd = Nothing
        sqlCon.Close() : sqlCon = Nothing
        Return returnitem
    End Function
End Class
