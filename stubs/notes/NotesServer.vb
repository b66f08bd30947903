' ふせん Web サービス (nowar/test.php, nowar/upd.php) の代わり。ふせんは動いている間メモリに持つ。
' 起動: mono notes.exe ポート番号 (プログラムは http_proxy=http://127.0.0.1:ポート番号 でここへ来る)
Module NotesServer
    Private notes As New System.Collections.Generic.Dictionary(Of String, System.Collections.Specialized.NameValueCollection)

    Sub Main(ByVal args() As String)
        Dim listener As New System.Net.HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Do
            Dim ctx As System.Net.HttpListenerContext = listener.GetContext()
            Dim body As String = New System.IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
            Dim form As System.Collections.Specialized.NameValueCollection = System.Web.HttpUtility.ParseQueryString(body, System.Text.Encoding.UTF8)
            Dim note As System.Collections.Specialized.NameValueCollection = Nothing
            Dim answer As String
            Select Case ctx.Request.Url.AbsolutePath
                Case "/nowar/upd.php"
                    '同じユーザーとURLのふせんは置きかえる
                    notes(form("userId") & vbTab & form("regurl")) = form
                    answer = "<HTML><BODY>登録しました</BODY></HTML>"
                Case "/nowar/test.php"
                    If form("uid") = "" Then
                        answer = "FINDNG"
                    ElseIf Not notes.TryGetValue(form("uid") & vbTab & form("regurl"), note) Then
                        answer = "FINDND"
                    Else
                        answer = "FINDOKxpos" & note("posx") & "ypos" & note("posy") & "comnt" & note("comnt") & ">>"
                    End If
                Case Else
                    ctx.Response.StatusCode = 404
                    answer = "Not Found"
            End Select
            Dim bytes() As Byte = System.Text.Encoding.GetEncoding("shift_jis").GetBytes(answer)
            ctx.Response.ContentType = "text/html; charset=shift_jis"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
