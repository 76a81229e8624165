' Downloads a text file named by the caller from the update site and reports in a message box
' whether its number exceeds 1001.
Module UpdateChecker
    Function webDown(ByVal filename As String)
        '建立请求
        Dim s_Req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/" & filename)
        Try
            '发送请求，获得响应的结果
            Using stmReader As New System.IO.StreamReader(s_Req.GetResponse.GetResponseStream)
            Dim strhtml As String = stmReader.ReadToEnd
            stmReader.Close()
            ' The body is converted to a number here, so "1002" shows the new-version box and
            ' "1001" the up-to-date one.
            If strhtml > 1001 Then
                '进行相关操作
                MsgBox("有新版本")
            Else
                MsgBox("已是最新！")
            End If
            End Using
        Catch ex As Exception
            MsgBox("无法打开网络，请稍后再试！")
        End Try
    End Function
End Module
