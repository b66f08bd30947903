''' <summary>
''' Shows a web page in an embedded browser and places a single sticky-note text box over it from a
''' server reply. Clicking the browse button navigates, then POSTs the user id and URL through
''' webReq, and pulls a status, x/y position and comment out of the reply with regexp to move and
''' fill TextBox1. The note can then be dragged with the left mouse button, and the update button
''' writes its position, size and text with the credentials into a temporary HTML form shown in a
''' second browser. Every webReq call reuses the form-level request fields and the one cookie
''' container, so cookies the server sets are sent back on later calls.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    ''' <summary>
    ''' One container is shared by every webReq call, so session cookies from one reply go out with
    ''' the next request.
    ''' </summary>
    Public cc As New System.Net.CookieContainer()
    Public enc As System.Text.Encoding
    Public req As System.Net.HttpWebRequest
    Public res As System.Net.HttpWebResponse
    Public postDataBytes() As Byte
    Public reqStream As System.IO.Stream
    Public st As System.IO.Stream
    Private StartRect As System.Drawing.Rectangle
    Private txtArray(0 To 4) As System.Windows.Forms.TextBox

    Private Sub btnBrowz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowz.Click
        '授業ではいらないが復習用に。。-_-メ

        Try
            Me.AxWebBrowser1.Navigate2(Me.txtUrl.Text)
            Me.btnBrowz.Text = "Run"
        Catch ex As Exception
            Me.btnBrowz.Text = "Error"
        End Try
        ' An empty URL skips the server request, and the note stays where it is.
        If Me.txtUrl.Text <> "" Then 'URLが空白の場合処理中止

            'パラメータを可変に
            Dim baseUrl As String = "http://sample-notes.example/nowar/test.php"
            ' Both values are percent-escaped so an "&" or "=" in the URL cannot split the form
            ' fields, and the result is pure ASCII, which webReq needs because it encodes the body
            ' as ASCII.
            Dim postData1 As String = "uid=" & Uri.EscapeDataString(Me.TextBox7.Text) & "&regurl=" & Uri.EscapeDataString(Me.txtUrl.Text)
            '受け取ったソースはﾃｷﾄｰﾝ
            Dim bolFlg As Boolean = True
            Dim strHTML As String

            'データ取得 getData = "OK" & xpos & ypos & comnt
            '   Returnｺｰﾄﾞ
            '   OK :正常
            '   NG :認証エラー
            '   ND :付箋データ無し
            Call webReq(baseUrl, postData1, bolFlg, strHTML)

            Dim matchTextIdx As String
            Dim strPattern As String
            Dim strTarget As String
            Dim matchTextValue As String

            matchTextIdx = "getId1"
            ' Captures exactly the two characters after "FIND", so a reply containing "FINDOK"
            ' yields "OK"; when there is no match the value becomes "" and nothing is moved.
            strPattern = "FIND(?<getId1>..)"
            strTarget = strHTML
            Call regexp(strPattern, strTarget, matchTextValue, matchTextIdx)

            If matchTextValue = "OK" Then
                matchTextIdx = "getId1"
                ' Digits right after "xpos" become the note's left edge, so "xpos120" puts it at x
                ' = 120 in form coordinates.
                strPattern = "xpos(?<getId1>[0-9]+)"
                strTarget = strHTML
                Call regexp(strPattern, strTarget, matchTextValue, matchTextIdx)
                Me.TextBox1.Left = CInt(matchTextValue)

                matchTextIdx = "getId1"
                strPattern = "ypos(?<getId1>[0-9]+)"
                strTarget = strHTML
                Call regexp(strPattern, strTarget, matchTextValue, matchTextIdx)
                Me.TextBox1.Top = CInt(matchTextValue)

                matchTextIdx = "getId1"
                ' The greedy ".+" runs to the last ">>" on the same line, so "comnthello>>x>>"
                ' gives "hello>>x"; "." does not cross a line break.
                strPattern = "comnt(?<getId1>.+)>>"
                strTarget = strHTML
                Call regexp(strPattern, strTarget, matchTextValue, matchTextIdx)
                Me.TextBox1.Text = matchTextValue
                '付箋ポジショニング
            End If
        End If

        ' Runs on every path, including the empty-URL and error cases, so the "Run" or "Error"
        ' text set above is replaced before the handler returns.
        Me.btnBrowz.Text = "Go"

    End Sub

    ''' <summary>
    ''' Stores where inside the box the mouse was pressed, in the box's own coordinates; only X and
    ''' Y of this rectangle are used.
    ''' </summary>
    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        StartRect = New Rectangle()
        StartRect.X = e.X
        StartRect.Y = e.Y
    End Sub

    Private Sub TextBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' The outline is drawn with CreateGraphics and is not kept by the form, so repainting
        ' first erases the outline from the previous move.
        Me.Refresh()
        Dim ctrl As Control = CType(sender, Control)
        Dim pen As Pen = New Pen(Color.Black)
        Dim rct As Rectangle
        ' e.X is relative to the box, which has not moved yet; with Left 50, grab point 10 and
        ' mouse at 30, the outline starts at 50 + 30 - 10 = 70.
        rct.X = ctrl.Left + e.X - StartRect.X
        rct.Y = ctrl.Top + e.Y - StartRect.Y
        rct.Width = ctrl.Width
        rct.Height = ctrl.Height

        Dim g As Graphics = Me.CreateGraphics()
        g.DrawRectangle(pen, rct)
        pen.Dispose()
        g.Dispose()
    End Sub

    Private Sub TextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseUp
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim ctrl As Control = CType(sender, Control)
        ' Applies the same offset as the drag outline, so the box lands where the last outline was
        ' drawn; the Refresh below clears that outline.
        ctrl.Left = ctrl.Left + e.X - StartRect.X
        ctrl.Top = ctrl.Top + e.Y - StartRect.Y

        Me.Refresh()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.AxWebBrowser1.GoBack()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.AxWebBrowser1.GoForward()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.AxWebBrowser1.Refresh()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.AxWebBrowser1.Stop()
    End Sub

    Private Sub btnUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpd.Click
        Call WriteFile()

        ' Must be the same path WriteFile writes to, or the second browser loads a stale or
        ' missing page.
        Dim strURL As String = IO.Path.Combine(IO.Path.GetTempPath(), "updata.html")

        Me.AxWebBrowser2.Navigate2(strURL)
    End Sub


    ''' <summary>
    ''' Sends a form-encoded request with the shared cookies and hands the reply text back through
    ''' getData, decoded with EncCode (Shift_JIS by default). A body is written only when postFlg is
    ''' True. On a WebException it shows the message and sets getData to ""; other exceptions reach
    ''' the caller.
    ''' </summary>
    Private Function webReq(ByVal sndUrl As String, ByVal postData As String, ByVal postFlg As Boolean, ByRef getData As String, Optional ByVal EncCode As String = "shift_jis")
        'POST:true・GET:False
        '--- 関数の初期化
        enc = System.Text.Encoding.GetEncoding(EncCode)
        req = CType(System.Net.WebRequest.Create(sndUrl), System.Net.HttpWebRequest)
        res = Nothing
        req.ContentType = "application/x-www-form-urlencoded"
        req.CookieContainer = cc

        Try
            If postFlg = True Then
                req.Method = "POST"
                ' ASCII encoding turns any non-ASCII character into "?", so callers must escape
                ' the data first.
                postDataBytes = System.Text.Encoding.ASCII.GetBytes(postData)
                ' The length has to be set before GetRequestStream is called, because the request
                ' cannot be changed after that.
                req.ContentLength = postDataBytes.Length
                reqStream = req.GetRequestStream()
                reqStream.Write(postDataBytes, 0, postDataBytes.Length)
                reqStream.Close()
            End If

            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            'HTTPヘッダが入ってる
            st = res.GetResponseStream
            Dim sr As New IO.StreamReader(st, enc)
            getData = sr.ReadToEnd
            'ここに返り値が入ってる
            st.Close()
            res.Close()
            req.Abort()
        Catch ex As System.Net.WebException
            ' ProtocolError means the server answered with an error status, so ex.Response holds
            ' that reply; other failures such as a refused connection carry no response to read.
            If ex.Status = System.Net.WebExceptionStatus.ProtocolError Then
                Dim res As System.Net.HttpWebResponse = CType(ex.Response, System.Net.HttpWebResponse)
                System.Console.WriteLine(res.ResponseUri)
                System.Console.WriteLine("{0}:{1}", res.StatusCode, Format(Now(), "HHmmss") & "ERROR XXXXXXX:" & res.StatusDescription)
                res.Close()
            Else
                System.Console.WriteLine(Format(Now(), "HHmmss") & "ErrTaro" & ex.Message)
            End If
            MsgBox(ex.Message)
            getData = ""
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the upload page each time. CreateTextFile overwrites any existing file and, with
    ''' the last argument False, writes in the system ANSI code page instead of Unicode.
    ''' </summary>
    Private Sub WriteFile()
        'ＦＳＯオブジェクト生成
        Dim fso As New Scripting.FileSystemObject
        'ファイルを開く
        Dim stream As Scripting.TextStream = _
        fso.CreateTextFile(IO.Path.Combine(IO.Path.GetTempPath(), "updata.html"), True, False)

        stream.WriteLine("<HTML>")
        stream.WriteLine("<HEAD>")
        stream.WriteLine("<TITLE>お気に入り追加画面</TITLE>")
        stream.WriteLine("</HEAD>")
        stream.WriteLine("<BODY>")
        stream.WriteLine("")
        stream.WriteLine("")

        stream.WriteLine("<FORM method=""POST"" action=""http://www.sample-notes.example/nowar/upd.php"">")
        ' Escape turns &, <, >, quotes and apostrophes into entities, so typed text cannot end the
        ' value attribute early.
        stream.WriteLine("<INPUT type=""hidden"" name=""userId"" value=""" & System.Security.SecurityElement.Escape(Me.TextBox7.Text) & """>")

        stream.WriteLine("<INPUT type=""hidden"" name=""userPass"" value=""" & System.Security.SecurityElement.Escape(Me.TextBox6.Text) & """>")

        stream.WriteLine("<INPUT type=""hidden"" name=""regurl"" value=""" & System.Security.SecurityElement.Escape(Me.AxWebBrowser1.LocationURL) & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""fusenno"" value=""1"">")

        stream.WriteLine("<INPUT type=""hidden"" name=""glblflg"" value=""1"">")

        ' Position and size are written as plain integers in form coordinates, the same frame the
        ' xpos/ypos reply sets.
        stream.WriteLine("<INPUT type=""hidden"" name=""posx"" value=""" & Me.TextBox1.Left.ToString & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""posy"" value=""" & Me.TextBox1.Top.ToString & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""sizx"" value=""" & Me.TextBox1.Width.ToString & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""sizy"" value=""" & Me.TextBox1.Height.ToString & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""col"" value=""1"">")
        stream.WriteLine("<INPUT type=""hidden"" name=""comnt"" value=""" & System.Security.SecurityElement.Escape(Me.TextBox1.Text) & """>")
        stream.WriteLine("<INPUT type=""hidden"" name=""post_mode"" value=""登録"">")
        stream.WriteLine("<INPUT type=""submit"" name=""insbtn""  VALUE=""登録"">")

        stream.WriteLine("<SCRIPT LANGUAGE=""JavaScript"">")
        stream.WriteLine("<!--")
        ' Putting focus on the submit button lets the user send the form by pressing Enter.
        stream.WriteLine("document.forms[0].insbtn.focus();")
        stream.WriteLine("// -->")
        stream.WriteLine("</SCRIPT>")

        stream.WriteLine("</FORM>")
        stream.WriteLine("</BODY>")
        stream.WriteLine("</HTML>")
        stream.Close()
    End Sub

    ''' <summary>
    ''' Returns the text of the named group from the first match, or "" when nothing matches. A
    ''' group name that is not in the pattern also gives "". A bad pattern jumps to the handler,
    ''' which shows the error and leaves matchTextValue as it was.
    ''' </summary>
    Private Function regexp(ByVal strPattern As String, ByVal strTarget As String, ByRef matchTextValue As String, ByVal regIdx As String)
        Dim reg As System.Text.RegularExpressions.Regex
        Dim mat As System.Text.RegularExpressions.Match

        On Error GoTo Error_Handler
        reg = New System.Text.RegularExpressions.Regex(strPattern)
        mat = reg.Match(strTarget)
        If mat.Success Then
            'mat.Groupsの()内の数字は１からスタート
            '引数に指定された場所に該当
            matchTextValue = mat.Groups(regIdx).ToString
        Else
            matchTextValue = ""
        End If
        Exit Function

Error_Handler:
        MsgBox(Err.Number.ToString & Err.Description)
        Exit Function
    End Function
End Class
