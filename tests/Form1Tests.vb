Imports System.Windows.Forms
Imports System.Drawing
Imports Xunit

'ふせん Web サービスの代わり (stubs/notes) が http_proxy の先で動いていること
Public Class Form1Tests
    ''' <summary>
    ''' Show creates the window and DoEvents handles the messages that showing it queued, so the
    ''' test starts on a form that has finished opening.
    ''' </summary>
    Private Shared Function Shown() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Calls Control's protected On&lt;name&gt; method through reflection, so the control raises
    ''' its mouse event as if clicked once at x, y, which are relative to the control; a name with
    ''' no such method makes GetMethod return Nothing.
    ''' </summary>
    Private Shared Sub Mouse(ByVal ctrl As Control, ByVal name As String, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctrl, New Object() {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    'ブラウザの役: 登録ページのフォームを upd.php へ送る
    Private Shared Sub Post(ByVal fields As Specialized.NameValueCollection)
        ' Sends the fields as a form POST; the host name is not real and is reached only through
        ' the http_proxy pointing at the notes stub.
        Using client As New Net.WebClient()
            client.UploadValues("http://www.sample-notes.example/nowar/upd.php", fields)
        End Using
    End Sub

    ''' <summary>
    ''' userId and regurl together pick the stored note, and posx, posy and comnt are what a later
    ''' lookup returns.
    ''' </summary>
    Private Shared Function Fields(ByVal userId As String, ByVal regurl As String, ByVal x As Integer, ByVal y As Integer, ByVal comnt As String) As Specialized.NameValueCollection
        Return New Specialized.NameValueCollection() From {{"userId", userId}, {"regurl", regurl}, {"posx", x.ToString}, {"posy", y.ToString}, {"comnt", comnt}}
    End Function

    <Fact>
    Public Sub Main_OpensWindowWithControls()
        ' Form1.Main runs on its own STA thread, the apartment Windows Forms expects, so this
        ' thread stays free to wait for the window.
        Dim t As New Threading.Thread(AddressOf Form1.Main)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        ' Polls every 100 ms for up to 20 seconds; if no form has opened by then, OpenForms(0)
        ' throws.
        Dim limit As Date = Now.AddSeconds(20)
        While Application.OpenForms.Count = 0 AndAlso Now < limit
            Threading.Thread.Sleep(100)
        End While
        Dim f As Form1 = Application.OpenForms(0)
        ' The form belongs to the other thread, so the checks and Close run there through Invoke,
        ' which passes a failed assertion back to this thread.
        f.Invoke(Sub()
                     Assert.True(f.Visible)
                     Assert.Equal("ふせんブラザー2006.02.26", f.Text)
                     Assert.Equal(24, f.Controls.Count)
                     Assert.Equal(Color.Yellow, f.TextBox1.BackColor)
                     f.Close()
                 End Sub)
        ' Closing the form must let Main end; Join gives False if the thread still runs after 10
        ' seconds.
        Assert.True(t.Join(10000))
    End Sub

    <Fact>
    Public Sub Drag_LeftButtonMovesNote_OtherButtonsDoNot()
        Dim f As Form1 = Shown()
        Dim start As Point = f.TextBox1.Location
        Mouse(f.TextBox1, "MouseDown", MouseButtons.Left, 10, 10)
        ' Down at (10,10) and a move to (40,30) is an offset of (30,20), so the note should end at
        ' its start plus (30,20).
        Mouse(f.TextBox1, "MouseMove", MouseButtons.Left, 40, 30)
        Mouse(f.TextBox1, "MouseUp", MouseButtons.Left, 40, 30)
        Assert.Equal(New Point(start.X + 30, start.Y + 20), f.TextBox1.Location)

        Mouse(f.TextBox1, "MouseDown", MouseButtons.Right, 10, 10)
        Mouse(f.TextBox1, "MouseUp", MouseButtons.Right, 60, 60)
        Assert.Equal(New Point(start.X + 30, start.Y + 20), f.TextBox1.Location)
        f.Close()
    End Sub

    <Fact>
    Public Sub Go_ShowsStoredNote_LeavesNoteWhenNoneOrNoAddress()
        ' The second note, stored under an empty address, would move the note to (300,300) if an
        ' empty address were ever looked up; the '<b>' checks that markup comes back as plain
        ' text.
        Post(Fields("go-user", "http://go.example/", 120, 200, "読んでね <b>"))
        Post(Fields("go-user", "", 300, 300, "空"))
        Dim f As Form1 = Shown()
        f.TextBox7.Text = "go-user"
        f.txtUrl.Text = "http://go.example/"
        f.btnBrowz.PerformClick()
        Assert.Equal("http://go.example/", f.AxWebBrowser1.LocationURL)
        Assert.Equal(New Point(120, 200), f.TextBox1.Location)
        Assert.Equal("読んでね <b>", f.TextBox1.Text)

        ' other.example has no note for this user and the empty address must not be looked up, so
        ' both clicks keep the note at (120,200).
        f.txtUrl.Text = "http://other.example/"
        f.btnBrowz.PerformClick()
        f.txtUrl.Text = ""
        f.btnBrowz.PerformClick()
        Assert.Equal(New Point(120, 200), f.TextBox1.Location)
        f.Close()
    End Sub

    <Fact>
    Public Sub Register_WritesPage_AndGoBringsNoteBack()
        Dim f As Form1 = Shown()
        f.TextBox7.Text = "upd-user"
        f.TextBox6.Text = "p&ss"
        f.txtUrl.Text = "http://upd.example/?a=1&b=2"
        f.btnBrowz.PerformClick()
        f.TextBox1.Location = New Point(77, 88)
        f.TextBox1.Text = "ここ ""大事"""
        f.btnUpd.PerformClick()
        '登録ページはパスワードを持つので、ドライブの直下でなく利用者の一時フォルダに書く
        Assert.Equal(IO.Path.Combine(IO.Path.GetTempPath(), "updata.html"), f.AxWebBrowser2.LocationURL)

        ' Reads each name/value pair back from the written page and HTML-decodes it; a value
        ' cannot hold a raw double quote, so the comment's quotes must be written as an entity.
        Dim page As New Specialized.NameValueCollection()
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(f.AxWebBrowser2.LocationURL), "name=""(\w+)"" value=""([^""]*)""")
            page(m.Groups(1).Value) = Net.WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Assert.Equal("p&ss", page("userPass"))
        Assert.Equal("http://upd.example/?a=1&b=2", page("regurl"))
        Assert.Equal("77", page("posx"))
        Assert.Equal("ここ ""大事""", page("comnt"))

        ' Submitting the parsed fields as the page's form would, then clearing the note, shows
        ' that Go restores position and text from the server.
        Post(page)
        f.TextBox1.Location = New Point(0, 0)
        f.TextBox1.Text = ""
        f.btnBrowz.PerformClick()
        Assert.Equal(New Point(77, 88), f.TextBox1.Location)
        Assert.Equal("ここ ""大事""", f.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Toolbar_BackForwardReloadStop()
        Dim f As Form1 = Shown()
        ' Button2 goes back and Button3 forward: from first, second a second back stays on first,
        ' two forwards stop at second, and Button4 and Button5 leave it there.
        f.txtUrl.Text = "http://first.example/"
        f.btnBrowz.PerformClick()
        f.txtUrl.Text = "http://second.example/"
        f.btnBrowz.PerformClick()
        f.Button2.PerformClick()
        Assert.Equal("http://first.example/", f.AxWebBrowser1.LocationURL)
        f.Button2.PerformClick()
        Assert.Equal("http://first.example/", f.AxWebBrowser1.LocationURL)
        f.Button3.PerformClick()
        f.Button3.PerformClick()
        f.Button4.PerformClick()
        f.Button5.PerformClick()
        Assert.Equal("http://second.example/", f.AxWebBrowser1.LocationURL)

        '戻ってから行くと先のアドレスは消える
        f.Button2.PerformClick()
        ' Going back to first and then to third drops second, so forward has nowhere to go and
        ' back returns to first.
        f.txtUrl.Text = "http://third.example/"
        f.btnBrowz.PerformClick()
        f.Button3.PerformClick()
        Assert.Equal("http://third.example/", f.AxWebBrowser1.LocationURL)
        f.Button2.PerformClick()
        Assert.Equal("http://first.example/", f.AxWebBrowser1.LocationURL)
        f.Close()
    End Sub
End Class
