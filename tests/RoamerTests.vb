Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

'One test a job, through the program's own forms. 答是 answers the MsgBoxes that a test meets.
Public Class RoamerTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own folder and, through
    ''' the constructor, its own empty database.
    ''' </summary>
    Private ReadOnly 目录 As String = Path.Combine(Path.GetTempPath(), "roamer-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly 页面 As New Dictionary(Of String, Byte())
    Private 监听 As TcpListener
    Private ReadOnly 请求 As New List(Of String)
    Private ReadOnly 提示 As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread only while messages are pumped. MsgBox's modal
    ''' loop and 等待's DoEvents both pump them, so 答是 can close boxes that would otherwise block the
    ''' test.
    ''' </summary>
    Private ReadOnly 答题 As New Windows.Forms.Timer With {.Interval = 100}
    ''' <summary>
    ''' Kept unescaped, with a space and Chinese characters, because the proxy unescapes each
    ''' requested URL before looking it up in 页面.
    ''' </summary>
    Private Const 更新页 As String = "http://www.roamer-updates.example/My Software/万能漫游器2011版/index.html"

    Public Sub New()
        Directory.CreateDirectory(目录)
        ' Set before any form touches the database. Since this file does not exist yet, the first
        ' 打开数据库 builds it from schema.sql.
        dbhelper.数据库文件 = Path.Combine(目录, "roamer.db")
        ' Must be set before the first WebBrowser control is created, so that Mono loads the
        ' Mono.WebKit engine that fetches pages over HTTP.
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener makes the pending AcceptTcpClient throw, and the proxy thread's
        ' Catch then ends its loop.
        If 监听 IsNot Nothing Then 监听.Stop()
        答题.Dispose()
    End Sub

    '每 0.1 秒以“是”回答弹出的 MsgBox，并记下其内容
    Private Sub 答是()
        AddHandler 答题.Tick, Sub()
                                ' Mono's message box is matched by type name, and its text is read
                                ' from a private field by reflection. Setting DialogResult on the
                                ' modal form closes it, so the MsgBox call returns Yes.
                                For Each 框 As Form In Application.OpenForms.Cast(Of Form).Where(Function(w) w.GetType().Name = "MessageBoxForm").ToArray()
                                    提示.Add(框.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(框))
                                    框.DialogResult = DialogResult.Yes
                                Next
                            End Sub
        答题.Start()
    End Sub

    '本机上的代理：按完整网址回答 页面 里的内容
    Private Sub 启动代理()
        监听 = New TcpListener(IPAddress.Loopback, 0)
        监听.Start()
        页面(更新页) = Encoding.GetEncoding("gb2312").GetBytes("Version:1.1_Imprint:已是最新版本_Version Download:http://www.roamer-updates.example/d.html_myregLocalMachine:_myregCurrentConfig:_myregCurrentUser:_myregClassesRoot:_myregUsers:_reggg:_regDownload:_")
        ' Port 0 lets the system choose a free port. Making this the default proxy sends
        ' WebRequest and WebClient traffic here, including that of the XmlHttp and browser engine
        ' stubs, in proxy form with the full URL in the request line.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(监听.LocalEndpoint, IPEndPoint).Port)
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Using 客户 As TcpClient = 监听.AcceptTcpClient(), 流 As NetworkStream = 客户.GetStream()
                                            Dim 读 As New StreamReader(流, Encoding.ASCII)
                                            ' In proxy form the second token is the absolute URL.
                                            ' Unescaping turns a request for .../My%20Software/...
                                            ' back into the 更新页 key with its space, and decodes
                                            ' escaped Chinese characters the same way.
                                            Dim url As String = Uri.UnescapeDataString(Split(读.ReadLine(), " ")(1))
                                            ' Headers are skipped up to the blank line. A Nothing
                                            ' from ReadLine at the end of the stream also ends the
                                            ' loop, because Visual Basic compares Nothing as equal
                                            ' to an empty string.
                                            Do While 读.ReadLine() <> ""
                                            Loop
                                            SyncLock 请求
                                                请求.Add(url)
                                            End SyncLock
                                            Dim 内容 As Byte() = If(页面.ContainsKey(url), 页面(url), New Byte() {})
                                            Dim 头 As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & 内容.Length & vbCrLf & vbCrLf)
                                            流.Write(头, 0, 头.Length)
                                            流.Write(内容, 0, 内容.Length)
                                        End Using
                                    Loop
                                Catch ex As Exception
                                End Try
                            End Sub)
        ' As a background thread, it does not keep the test process alive after the run.
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>
    ''' Polls for up to 10 seconds and returns silently on timeout, leaving the next Assert to fail.
    ''' Meanwhile DoEvents lets the engine's BeginInvoke callbacks and the form's timers run on this
    ''' thread.
    ''' </summary>
    Private Shared Sub 等待(ByVal 条件 As Func(Of Boolean))
        Dim 到期 As Date = Now.AddSeconds(10)
        Do Until 条件() OrElse Now > 到期
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Calls a private event handler by name with sender Nothing, so the handler must have the
    ''' (sender, e) shape and accept a Nothing sender.
    ''' </summary>
    Private Shared Sub 调用(ByVal 对象 As Object, ByVal 方法 As String, ByVal e As EventArgs)
        对象.GetType().GetMethod(方法, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(对象, New Object() {Nothing, e})
    End Sub

    Private Shared Sub 设字段(ByVal 对象 As Object, ByVal 字段 As String, ByVal 值 As Object)
        对象.GetType().GetField(字段, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(对象, 值)
    End Sub

    ''' <summary>
    ''' Button1 on a freshly opened form adds a site. The form is returned still open, and callers
    ''' close it.
    ''' </summary>
    Private Shared Function 添加站点(ByVal 名称 As String, ByVal 地址 As String) As 添加网站
        Dim f As New 添加网站
        f.Show()
        f.TB网站名称.Text = 名称
        f.TB网站地址.Text = 地址
        f.Button1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub 启动时网站下拉框按新到旧列出网站()
        添加站点("站一", "http://www.a.com/").Close()
        添加站点("站二", "http://www.b.com/").Close()
        Dim f As New Form1
        f.Show()
        ' The combo box is expected newest first: 站二, added second, comes before 站一.
        Assert.Equal({"站二", "站一"}, f.CB博客地址.Items.Cast(Of DataRowView).Select(Function(r) r("网站名称").ToString()))
    End Sub

    Private Shared Function 列表(ByVal f As Form1) As String()
        Return f.ListBox漫游网址.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    '打开管理窗，像点击单元格一样选中第 行 个网站
    Private Shared Function 选中网站(ByVal 行 As Integer) As 添加网站
        Dim f As New 添加网站
        f.Show()
        ' Setting CurrentCell in code raises no CellClick, so the handler is invoked directly
        ' next.
        f.DGV现在网站.CurrentCell = f.DGV现在网站.Rows(行).Cells(0)
        调用(f, "DGV现在网站_CellClick", Nothing)
        Return f
    End Function

    '选中网站一，加入两个词，再把新的一个改掉：词只属于网站一
    '网格还空时的删除什么也不做
    Private Sub 关键词增改(ByVal 表 As String, ByVal 文本框 As Func(Of 添加网站, TextBox), ByVal 按钮 As Func(Of 添加网站, Button), ByVal 网格 As Func(Of 添加网站, DataGridView), ByVal 修改 As Func(Of 添加网站, ToolStripMenuItem), ByVal 删除 As String)
        添加站点("站一", "http://www.a.com/").Close()
        添加站点("站二", "http://www.b.com/").Close()
        ' Row 1 must be 站一 for the final Assert to hold, which relies on the grid listing the
        ' newer 站二 in row 0.
        Dim f As 添加网站 = 选中网站(1)
        答是()
        调用(f, 删除, EventArgs.Empty)
        ' Deleting with nothing in the word grid must not show any MsgBox; 答是 is already running
        ' and would record one if it appeared.
        Assert.Empty(提示)
        For Each 词 As String In {"ads", "spam"}
            文本框(f).Text = 词
            按钮(f).PerformClick()
        Next
        网格(f).CurrentCell = 网格(f).Rows(0).Cells(0)
        修改(f).PerformClick()
        ' Row 0 yields spam, the newer word, so the word grid also lists newest first. The next
        ' click then updates that word rather than adding a third.
        Assert.Equal("spam", 文本框(f).Text)
        文本框(f).Text = "junk"
        按钮(f).PerformClick()
        Dim dt As DataTable = dbhelper.读取数据库("select * from " & 表 & " order by id")
        ' ads was inserted before spam, and spam became junk in place, so id order gives ads then
        ' junk. Column 1 holds the word, and cid 1 is 站一, the first site in the fresh table, with
        ' its name stored in cidname.
        Assert.Equal({"ads|站一|1", "junk|站一|1"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(1) & "|" & r("cidname") & "|" & r("cid")))
    End Sub

    <Fact>
    Public Sub 管理网站可加入和修改网站()
        添加站点("站一", "http://www.a.com/").Close()
        Dim f As 添加网站 = 选中网站(0)
        ' Selecting a site puts the form into edit mode, shown by the button text. After saving it
        ' returns to 确定添加, as checked below.
        Assert.Equal("确定修改", f.Button1.Text)
        f.TB网站地址.Text = "http://www.a.org/"
        f.Button1.PerformClick()
        Dim dt As DataTable = dbhelper.读取数据库("select 网站名称,网站地址 from 漫游网站")
        Assert.Equal({"站一 http://www.a.org/"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        Assert.Equal("确定添加", f.Button1.Text)
        f = 选中网站(0)
        ' Enter in the address box is expected to save the edit just as Button1 does.
        f.TB网站名称.Text = "站二"
        调用(f, "TB网站地址_KeyDown", New KeyEventArgs(Keys.Enter))
        dt = dbhelper.读取数据库("select 网站名称,网站地址 from 漫游网站")
        Assert.Equal({"站二 http://www.a.org/"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
    End Sub

    <Fact>
    Public Sub 过虑词按所选网站加入和修改()
        关键词增改("过虑", Function(f) f.TB过虑名称, Function(f) f.BT过虑确定, Function(f) f.DataGridView1过虑, Function(f) f.ToolStripMenuItem1, "ToolStripMenuItem3_Click")
    End Sub

    <Fact>
    Public Sub 包含词按所选网站加入和修改()
        关键词增改("包含", Function(f) f.TB包含, Function(f) f.BT包含, Function(f) f.DataGridView1包含, Function(f) f.ToolStripMenuItem4, "ToolStripMenuItem5_Click")
    End Sub

    '旧的过虑、自动寻址窗：点选一个词，改名后按回车即修改；删掉最后一个后网格变空
    <Fact>
    Public Sub 旧过虑和包含窗回车修改且删光后网格清空()
        答是()
        For Each 表 As String In {"过虑", "包含"}
            ' The two old forms share control names, so the same lookups by name serve both
            ' tables.
            Dim f As Form = If(表 = "过虑", New 过虑, New 自动寻址)
            f.Show()
            Dim 文本框 As TextBox = f.Controls.Find("TB网站名称", True)(0)
            Dim 网格 As DataGridView = f.Controls.Find("DGV现在网站", True)(0)
            文本框.Text = "ads"
            CType(f.Controls.Find("Button1", True)(0), Button).PerformClick()
            网格.CurrentCell = 网格.Rows(0).Cells(0)
            调用(f, "DGV现在网站_CellClick", Nothing)
            文本框.Text = "junk"
            调用(f, "TB网站名称_KeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal({"junk"}, dbhelper.读取数据库("select * from " & 表).Rows.Cast(Of DataRow).Select(Function(r) r(1)))
            网格.CurrentCell = 网格.Rows(0).Cells(0)
            调用(f, "删除ToolStripMenuItem_Click", EventArgs.Empty)
            ' Deleting the only word must leave the grid with no rows at all.
            Assert.Equal(0, 网格.Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub 导入文件的每行进入未漫游列表()
        Dim 文件 As String = Path.Combine(目录, "urls.txt")
        File.WriteAllLines(文件, {"http://www.a.com/1", "http://www.b.com/2"})
        Dim f As New Form1
        f.read(文件)
        Assert.Equal({"http://www.a.com/1", "http://www.b.com/2"}, 列表(f))
        '空文件：不加空行，不报错，文件随即可再写
        答是()
        File.WriteAllText(文件, "")
        f.read(文件)
        ' An empty file adds no line, so the two earlier entries stay.
        Assert.Equal(2, 列表(f).Length)
        Assert.Empty(提示)
        ' Opening with FileShare.None succeeds only if read has closed its handle on the file.
        File.Open(文件, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
    End Sub

    <Fact>
    Public Sub 漫游时间框只收数字()
        Dim f As New Form1
        For Each 键 As Char In {"a"c, "5"c, ControlChars.Back}
            Dim e As New KeyPressEventArgs(键)
            调用(f, "TB漫游时间_KeyPress", e)
            ' Only the letter is marked handled and so rejected; digits and Backspace pass
            ' through.
            Assert.Equal(键 = "a"c, e.Handled)
        Next
    End Sub

    Private Function 已确定网站的主窗() As Form1
        启动代理()
        页面("http://www.a.com/") = Encoding.ASCII.GetBytes("<a href='/news/1.html'>1</a> <a href=""http://www.b.com/x"">x</a> <a href='javascript:go()'>j</a> <a href='#top'>t</a>")
        添加站点("站一", "http://www.a.com/").Close()
        Dim f As New Form1
        f.Show()
        f.BT确定漫游网站.PerformClick()
        ' Read right after the click. The engine queues the fetch on the thread pool, and its load
        ' events arrive by BeginInvoke, which runs only inside 等待, so the status still shows the
        ' loading state with the full URL.
        Assert.Equal("浏览器状态:加载  浏览网址:http://www.a.com/", f.Tool浏览器状态.Text)
        等待(Function() f.Tool浏览器状态.Text.Contains("完成"))
        Return f
    End Function

    <Fact>
    Public Sub 启动时检查更新并读出字段()
        Dim f As Form1 = 已确定网站的主窗()
        Assert.Contains(更新页, 请求)
        ' The URL is passed escaped. The proxy unescapes it, so it hits the same 页面 entry that the
        ' startup check requested.
        Dim 页 As String = f.getpage("http://www.roamer-updates.example/My%20Software/万能漫游器2011版/index.html")
        ' The last argument picks the form of the cut: 2 returns only the text between the
        ' markers, and 1 keeps both markers, as the Asserts show.
        Assert.Equal("1.1", f.strCut(页, "Version:", "_", 2))
        Assert.Equal("已是最新版本", f.strCut(页, "Imprint:", "_", 2))
        Assert.Equal("Imprint:已是最新版本_", f.strCut(页, "Imprint:", "_", 1))
    End Sub

    <Fact>
    Public Sub 确定网站后浏览器载入网站()
        Dim f As Form1 = 已确定网站的主窗()
        ' Once the page has loaded, the status shows only the host.
        Assert.Equal("浏览器状态:完成  浏览网址:www.a.com", f.Tool浏览器状态.Text)
        Assert.Contains("http://www.a.com/", 请求)
    End Sub

    <Fact>
    Public Sub 漫游按时访问第一个网址并可暂停()
        Dim f As Form1 = 已确定网站的主窗()
        答是()
        f.BT开始漫游.PerformClick()
        ' An empty list shows exactly this one message and leaves Timer1 off.
        Assert.Equal({"你没有要漫游的网址"}, 提示)
        Assert.False(f.Timer1.Enabled)
        f.ListBox漫游网址.Items.AddRange({"http://nodomain/1", "http://www.a.com/news/1.html", "http://www.b.com/x"})
        f.开始漫游()
        Assert.Equal({"http://www.a.com/news/1.html", "http://www.b.com/x"}, 列表(f))
        Assert.Equal("成功漫游:0条", f.ToolStripStatusLabel成功漫游.Text)
        f.TB漫游时间.Text = "4"
        f.BT开始漫游.PerformClick()
        Assert.Equal("暂停漫游", f.BT开始漫游.Text)
        等待(Function() 列表(f).Length = 1)
        Assert.Equal("成功漫游:1 条", f.ToolStripStatusLabel成功漫游.Text)
        Assert.Contains("http://www.a.com/news/1.html", 请求)
        f.BT开始漫游.PerformClick()
        Assert.Equal("继续漫游", f.BT开始漫游.Text)
        Assert.False(f.Timer1.Enabled)
        '第 20 条后漫游线程停 10 秒，其间的计时不再开新线程
        f.ListBox漫游网址.Items.AddRange({"http://www.a.com/2", "http://www.a.com/3"})
        设字段(f, "成功漫游数", 19)
        调用(f, "Timer1_Tick", EventArgs.Empty)
        等待(Function() 列表(f).Length = 2)
        调用(f, "Timer1_Tick", EventArgs.Empty)
        ' Traced: the list was [b.com/x, a.com/2, a.com/3] with 成功漫游数 at 19. The first tick visits
        ' b.com/x and reaches 20, leaving two. The second tick falls within the 10-second pause,
        ' so a second later both still remain.
        Thread.Sleep(1000)
        Assert.Equal({"http://www.a.com/2", "http://www.a.com/3"}, 列表(f))
    End Sub

    <Fact>
    Public Sub 自动寻址加入网页中合乎包含词的链接()
        Dim f As Form1 = 已确定网站的主窗()
        f.CheckBox1自动寻址.Checked = True
        f.ListBox漫游网址.Items.Add("http://www.a.com/")
        ' The first round runs with no include word. The second runs after news is added for 站一
        ' through the management form.
        For Each 包含词 As String In {"", "news"}
            If 包含词 <> "" Then
                Dim m As 添加网站 = 选中网站(0)
                m.TB包含.Text = 包含词
                m.BT包含.PerformClick()
                ' The previous round left roaming running, so this click pauses it and the click
                ' below resumes it with the new word.
                f.BT开始漫游.PerformClick()
            End If
            f.BT开始漫游.PerformClick()
            设字段(f, "自动抓取计时", 120)
            f.WebBrowser1.Navigate("http://www.a.com/")
            等待(Function() 列表(f).Length > 1)
            ' Without an include word, both http links follow the seed; with news, only
            ' /news/1.html does. The javascript: and #top links are never expected.
            Assert.Equal(If(包含词 = "", {"http://www.a.com/", "http://www.a.com/news/1.html", "http://www.b.com/x"}, {"http://www.a.com/", "http://www.a.com/news/1.html"}), 列表(f))
            ' The found links are removed so that the next round starts again from the single seed
            ' URL.
            f.ListBox漫游网址.Items.RemoveAt(1)
            If 包含词 = "" Then f.ListBox漫游网址.Items.RemoveAt(1)
        Next
    End Sub

    <Fact>
    Public Sub 漫游完关机倒计时且Esc取消()
        Dim f As New Form1
        f.Show()
        Dim 标题 As String = f.Text
        f.CheckBox1关机.Checked = True
        调用(f, "Timer漫游倒时计_Tick", EventArgs.Empty)
        ' After one tick the title shows the countdown, and the pattern accepts either 19 or 20
        ' seconds left.
        Assert.Matches("^(19|20)秒后自动关机_Esc键取消关机$", f.Text)
        调用(f, "Form1_KeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal(标题, f.Text)
    End Sub

    <Fact>
    Public Sub 关闭时把未漫游网址存入当天文件()
        ' The file is written relative to the current directory, so the current directory is
        ' pointed at the test folder.
        Environment.CurrentDirectory = 目录
        Dim f As New Form1
        f.Show()
        f.ListBox漫游网址.Items.AddRange({"http://www.a.com/1", "http://www.b.com/2"})
        ' Built before Close, from today's date in yyyy-MM-dd form and the site combo box text of
        ' the still-open form.
        Dim 文件 As String = Path.Combine(目录, Format(Now.Date, "yyyy-MM-dd") & f.CB博客地址.Text & "漫游地址.txt")
        f.Close()
        Assert.Equal({"http://www.a.com/1", "http://www.b.com/2"}, File.ReadAllLines(文件))
    End Sub
End Class
