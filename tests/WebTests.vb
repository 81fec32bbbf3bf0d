Imports System.Net

Public Class WebTests
    ''' <summary>
    ''' The login is expected to leave this exact string both as the browser location and as the
    ''' status bar text.
    ''' </summary>
    Private Const Login As String = "https://catpubapp.seica.info/reg_top.aspx?ReturnUrl=%2fDefault.aspx"

    Private Shared Sub Farm()
        ' The database is reset first, so every test starts from the same rows before farm '001'
        ' gets its three titled links and login credentials.
        FreshDb()
        ' The password holds '&' and '+', so the login test can only pass if the posted form
        ' percent-encodes them.
        Sql("update m_farm set url_title1 = '農協', url1 = 'http://ja.example/', url_title2 = '天気', url2 = 'http://tenki.example/', " &
            "url_title3 = '市場', url3 = 'http://ichiba.example/', seica_id = @p0, seica_pass = @p1 where farm_cd = '001'", "farm@example.jp", "pw&1+2")
    End Sub

    <Fact>
    Public Sub Seica_login_posts_the_farms_id_and_password()
        Farm()
        Try
            Dim g As farm_diary.ondoglaph = OpenGraph("Button1")
            Assert.Equal(2, g.TabControl1.SelectedIndex)
            Assert.Equal(Login, g.AxWebBrowser1.LocationURL)
            ' Worked example: '@' becomes %40, '&' %26 and '+' %2B, so pw&1+2 posts as pw%261%2B2;
            ' the ampersands on both sides check that each value is its own field.
            Assert.Contains("&Email=farm%40example.jp&Pass=pw%261%2B2&", g.AxWebBrowser1.PostText)
            Assert.Equal(Login, g.StatusBarPanel1.Text)
            ' The progress bar stays full until the browser reports completion, after which it
            ' must drop to 0.
            Assert.Equal(100, g.ProgressBar1.Value)
            ' The browser reports -1 when a page is done.
            CallPrivate(g, "axWebBrowser1_ProgressChange", g.AxWebBrowser1, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(-1, 0))
            Assert.Equal(0, g.ProgressBar1.Value)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub Web_moves_to_the_chosen_url_and_goes_back_and_forward()
        Farm()
        Try
            Dim g As farm_diary.ondoglaph = OpenGraph("b_web")
            Assert.Equal(2, g.TabControl1.SelectedIndex)
            Assert.Equal(6, g.cmb_url.Items.Count)
            Assert.Equal("www.synemex.com/nissi/link.htm", g.AxWebBrowser1.LocationURL)
            ' Index 4 is expected to select the weather link written by Farm.
            g.cmb_url.SelectedIndex = 4
            Click(g, "b_move")
            Assert.Equal("http://tenki.example/", g.AxWebBrowser1.LocationURL)
            ' A plain move posts no form body, unlike the login.
            Assert.Equal("", g.AxWebBrowser1.PostText)
            Dim tool = Sub(i As Integer) CallPrivate(g, "ToolBar1_ButtonClick", g.ToolBar1, New ToolBarButtonClickEventArgs(g.ToolBar1.Buttons(i)))
            tool(0)
            ' Two backs from the weather page must reach the start page; the two forwards and
            ' button 3 below must bring the browser back to the weather page.
            tool(0)
            Assert.Equal("www.synemex.com/nissi/link.htm", g.AxWebBrowser1.LocationURL)
            tool(1)
            tool(1)
            tool(3)
            Assert.Equal("http://tenki.example/", g.AxWebBrowser1.LocationURL)
            Assert.Equal("http://tenki.example/", g.StatusBarPanel1.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub Feed_fills_the_tree_and_an_items_details()
        FreshDb()
        ' The feed's server stands on this machine: a proxy on 127.0.0.1 answering with the stand-in feed.
        Dim rss As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WebTests).Assembly.Location), "..", "..", "..", "..", "stubs", "feed", "catalog.rss")
        Dim body() As Byte = IO.File.ReadAllBytes(rss)
        ' Port 0 lets the system choose a free port, which is then read back from LocalEndpoint.
        Dim server As New Sockets.TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Dim port As Integer = DirectCast(server.LocalEndpoint, IPEndPoint).Port
        Dim serve As New Threading.Thread(Sub()
                                              Try
                                                  Do
                                                      Using c As Sockets.TcpClient = server.AcceptTcpClient(), s As IO.Stream = c.GetStream()
                                                          Dim r As New IO.StreamReader(s)
                                                          ' The request headers are read up to the blank line
                                                          ' and ignored, so every request gets the same feed.
                                                          Do While r.ReadLine() <> ""
                                                          Loop
                                                          ' Content-Length and Connection: close let the
                                                          ' client read exactly the file, and the connection
                                                          ' ends when the Using block disposes it.
                                                          Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                                          s.Write(head, 0, head.Length)
                                                          s.Write(body, 0, body.Length)
                                                      End Using
                                                  Loop
                                              Catch ex As Exception
                                              End Try
                                          End Sub)
        ' As a background thread, the server cannot keep the test process alive.
        serve.IsBackground = True
        serve.Start()
        ' The default proxy is process-wide, so the old one is kept here and restored in Finally.
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port & "/")
        Try
            Using d As New Dialogs
                Dim g As farm_diary.ondoglaph = OpenGraph("b_web")
                ' The pause after switching tabs lets pending window messages run before Button2
                ' is clicked.
                g.TabControl1.SelectedIndex = 3
                Pump(50)
                Click(g, "Button2")
                ' Single fails the test unless the feed produced exactly one root node.
                Dim root As TreeNode = g.TreeView1.Nodes.Cast(Of TreeNode).Single()
                Assert.Equal(4, root.Nodes.Count)
                Assert.Equal("有機栽培ほうれんそう 北原みどり会", root.Nodes(1).Text)
                g.TreeView1.SelectedNode = root
                Pump(50)
                ' Selecting the root leaves the detail fields empty; only an item node loads its
                ' page and details.
                Assert.Equal("", g.catno.Text)
                g.TreeView1.SelectedNode = root.Nodes(1)
                Pump(50)
                Assert.Equal("http://seica.info/catalog/view.aspx?no=C000214", g.AxWebBrowser2.LocationURL)
                Assert.Equal({"C000214", "2008/05/09", "北原 みどり会(会員12名)", "北原みどり会", "有機農産物", "420a", "85a", "生産者グループ", "北原 久子", "321-0000", "栃木県架空郡みどり町5-6", "0287-00-5678"},
                             {g.catno.Text, g.koshin.Text, g.seisan.Text, g.syukaname.Text, g.saibaikbn.Text, g.menseki.Text, g.saibai.Text, g.sosiki.Text, g.daihyo.Text, g.zip.Text, g.address.Text, g.tel.Text})
                ' A successful refresh must show no messages, which makes the one message after
                ' the failure meaningful.
                Assert.Empty(d.Messages)

                ' With the server gone the refresh says why and leaves the tree empty.
                server.Stop()
                Click(g, "Button2")
                Assert.Empty(g.TreeView1.Nodes)
                Assert.Single(d.Messages)
            End Using
        Finally
            CloseAll()
            ' Stopping again covers a failure that happened before the earlier stop.
            server.Stop()
            WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub
End Class
