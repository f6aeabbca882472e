Imports System.IO
Imports System.Runtime.InteropServices
Partial Public Class Form1
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure TokPriv1Luid
        Public Count As Integer
        Public Luid As Long
        Public Attr As Integer
    End Structure
    Friend Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Friend Const TOKEN_QUERY As Integer = &H8
    Friend Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Friend Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    Friend Const EWX_LOGOFF As Integer = &H0
    Friend Const EWX_SHUTDOWN As Integer = &H1
    Friend Const EWX_REBOOT As Integer = &H2
    Friend Const EWX_FORCE As Integer = &H4
    Friend Const EWX_POWEROFF As Integer = &H8
    Friend Const EWX_FORCEIFHUNG As Integer = &H10
    Private 成功漫游数 As Integer = 1 '成功漫游数
    Private 漫游倒时 As Integer = 0 '漫游倒时时间  总时间
    Private 总漫游倒时 As Integer = 0 '总漫游倒时时间  总时间
    Private 是否暂停 As Integer = 0 '是否暂停
    Public 漫游线程 As Threading.Thread
    Private 确定关机 As String = ""  '按一次倒时按Esc取消关机，每一次开始都要变为空
    Private 原标题 As String = ""   '第一次倒时按Esc取消关机  要设置为空
    Private 确定网站 As String = "" '点击《确定网站》时设置，为空表示还未确定网站
    Private 是否自动抓取 As String = "" '是否自动抓取
    Private 自动抓取计时 As Integer = 0 '自动抓取计时
    Private 过虑数据 As DataTable
    Private 包含数据 As DataTable
    ''' <summary>
    ''' 实现重启计算机的功能
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared Sub DoExitWin(ByVal flg As Integer)
        Dim rc As Boolean
        Dim hproc As IntPtr
        Dim hptok As IntPtr
        Dim tkp As TokPriv1Luid
        hproc = GetCurrentProcess()
        hptok = IntPtr.Zero
        rc = OpenProcessToken(hproc, (TOKEN_QUERY Or TOKEN_ADJUST_PRIVILEGES), hptok)
        tkp.Count = 1
        tkp.Luid = 0
        tkp.Attr = SE_PRIVILEGE_ENABLED
        rc = LookupPrivilegeValue("", SE_SHUTDOWN_NAME, tkp.Luid)
        rc = AdjustTokenPrivileges(hptok, False, tkp, 0, IntPtr.Zero, IntPtr.Zero)
        rc = ExitWindowsEx(flg, 0)
    End Sub
    <DllImport("kernel32.dll", EntryPoint:="GetCurrentProcess", ExactSpelling:=True)> _
    Friend Shared Function GetCurrentProcess() As IntPtr
    End Function
    Friend Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal h As IntPtr, ByVal acc As Integer, ByRef phtok As IntPtr) As Boolean
    Friend Declare Auto Function LookupPrivilegeValue Lib "advapi32.dll" (ByVal host As String, ByVal name As String, ByRef pluid As Long) As Boolean
    Friend Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal htok As IntPtr, ByVal disall As Boolean, ByRef newst As TokPriv1Luid, ByVal len As Integer, ByVal prev As IntPtr, ByVal relen As IntPtr) As Boolean
    Friend Declare Function ExitWindowsEx Lib "user32.dll" (ByVal flg As Integer, ByVal rea As Integer) As Boolean
    '重启计算机
    Public Shared Sub Reboot()
        DoExitWin(EWX_FORCE Or EWX_REBOOT)
    End Sub
    '关闭计算机
    Public Shared Sub PowerOff()
        DoExitWin(EWX_FORCE Or EWX_POWEROFF)
    End Sub
    '注销计算机
    Public Shared Sub LogoOff()
        DoExitWin(EWX_FORCE Or EWX_LOGOFF)
    End Sub
    Public Sub 窗口调参数()
        Try
            GB功能区.Height = Me.Height - 70
            GB漫游区.Width = Me.Width - 260
            GB漫游区.Height = Me.Height - 70
        Catch ex As Exception
        End Try
    End Sub
    Public Sub 读取漫游网站()
        Try
            Dim dt As DataTable = dbhelper.读取数据库("select 网站名称 from 漫游网站 order by id desc")
            CB博客地址.ValueMember = "网站名称"
            CB博客地址.DataSource = dt
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            读取漫游网站()
            窗口调参数()
            版本检测()
            '如果提示在不同线程上下进行非法操作，特此设置，可安全访问。
            Control.CheckForIllegalCrossThreadCalls = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            窗口调参数()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BT确定漫游网站_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT确定漫游网站.Click
        Try
            If CB博客地址.Text <> "" Then
                确定网站 = CB博客地址.Text
                Dim dt As DataTable
                dt = dbhelper.读取数据库("select 网站地址 from 漫游网站 where 网站名称='" & Replace(CB博客地址.Text, "'", "''") & "' order by id desc")
                If dt.Rows.Count > 0 Then
                    WebBrowser1.Navigate(dt.Rows(0).Item("网站地址"))
                    Tool浏览器状态.Text = "浏览器状态:加载  浏览网址:" & dt.Rows(0).Item("网站地址")
                End If
                If CheckBox1自动寻址.Checked = True Then 是否自动抓取 = "是"
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BT添加网站_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT添加网站.Click
        Try
            Dim f As New 添加网站
            f.ShowDialog()
            读取漫游网站()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            If CheckBox1自动寻址.Checked = True And 自动抓取计时 >= 120 Then
                Dim addressLink As WebBrowser = CType(sender, WebBrowser)
                Dim myDocument As HtmlDocument = addressLink.Document
                Dim hlinkCollection As HtmlElementCollection = myDocument.GetElementsByTagName("A")
                Dim hlink As HtmlElement = Nothing
                Dim linkHref As String = String.Empty
                自动抓取计时 = 0 '自动抓取计时
                For i As Integer = 0 To hlinkCollection.Count - 1
                    hlink = hlinkCollection(i)
                    linkHref = hlink.GetAttribute("href")
                    If 包含数据.Rows.Count > 0 Then
                        For Each dr As DataRow In 包含数据.Rows
                            If linkHref.Contains(dr.Item("包含名称")) Then
                                ListBox漫游网址.Items.Add(linkHref)
                                ListBox漫游网址.SelectedIndex = 0
                            End If
                        Next
                    Else
                        If linkHref.Contains("java") Or linkHref.Contains("#") Or linkHref = "" Then
                        Else
                            ListBox漫游网址.Items.Add(linkHref)
                            ListBox漫游网址.SelectedIndex = 0
                        End If
                    End If
                Next
            End If
            ToolStripStatusLabel导入.Text = "共:" & ListBox漫游网址.Items.Count & " 条数据"
            Tool浏览器状态.Text = "浏览器状态:完成  浏览网址:" & WebBrowser1.Url.Host
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Button导入网址_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button导入网址.Click
        Try
            With OpenFileDialog1
                .DefaultExt = "txt"
                .Filter = "漫游网址 (*.txt)|*.txt"
                .FilterIndex = 1
                .InitialDirectory = Environment.CurrentDirectory
                .Title = "打开文本"
            End With
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                导入文件 = OpenFileDialog1.FileName
                If ListBox漫游网址.Items.Count > 1 Then
                    If MsgBox("点击 是 累加导入数据? 点击 否 覆盖现在的数据?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        read(导入文件)
                    Else
                        ListBox漫游网址.Items.Clear()
                        read(导入文件)
                    End If
                Else
                    read(导入文件)
                End If
                ToolStripStatusLabel导入.Text = "导入:" & ListBox漫游网址.Items.Count & " 条数据"
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub read(ByVal txt As String)
        Try
            Dim sr As StreamReader
            sr = New StreamReader(txt, True)
            Dim line As String
            Do Until sr.EndOfStream
                line = sr.ReadLine
                ListBox漫游网址.Items.Add(line)
            Loop
            sr.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub write(ByVal txt As String)
        Dim sw As StreamWriter
        sw = New StreamWriter(txt, True)
        For j As Integer = 0 To ListBox漫游网址.Items.Count - 1
            sw.WriteLine(ListBox漫游网址.Items.Item(j))
        Next
        sw.Close()
    End Sub
    Dim 导入文件 As String = ""
    Public Sub 继续漫游()
        Timer漫游倒时计.Enabled = False
        TB漫游时间.Enabled = False
        Timer1.Enabled = False
        BT开始漫游.Text = "继续漫游"
        是否暂停 = 0
    End Sub
    Public Sub 暂停漫游()
        Timer漫游倒时计.Enabled = True
        TB漫游时间.Enabled = True
        Timer1.Enabled = True
        BT开始漫游.Text = "暂停漫游"
        是否暂停 = 1
    End Sub
    Private Sub BT开始漫游_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT开始漫游.Click
        Try
            If 确定网站 = "" Then
                MsgBox("请你先选择要漫游的网站并按《确定网站》按钮。")
                CB博客地址.Focus()
                Exit Sub '不进行下面的操作。
            End If
            过虑数据 = dbhelper.读取数据库("select 过虑名称 from 过虑 where cidname='" & Replace(CB博客地址.Text, "'", "''") & "'")
            包含数据 = dbhelper.读取数据库("select 包含名称 from 包含 where cidname='" & Replace(CB博客地址.Text, "'", "''") & "'")
            If 是否暂停 = 1 Then
                继续漫游()
                Exit Sub
            End If
            If ListBox漫游网址.Items.Count = 0 Then '判断在文本框内是否有网址
                MsgBox("你没有要漫游的网址")
                Exit Sub
            End If
            If TB漫游时间.Text = "" Then
                MsgBox("请设置漫游时间")
                Exit Sub
            End If
            If CInt(TB漫游时间.Text) <= 3 Then
                MsgBox("你输入的漫游间隔时间太短了.")
                Exit Sub
            End If
            暂停漫游()
            Timer1.Interval = CInt(TB漫游时间.Text) * 1000
            总漫游倒时 = TB漫游时间.Text
            漫游倒时 = 总漫游倒时
            Timer漫游倒时计.Enabled = True
            Timer1.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If 漫游线程 IsNot Nothing AndAlso 漫游线程.IsAlive Then Exit Sub '上一次漫游还没完成(如暂停10秒)
            漫游线程 = New Threading.Thread(AddressOf 开始漫游)
            漫游线程.Start()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub 开始漫游()
        Try
            Dim url As String = ""
            url = ListBox漫游网址.Items.Item(0).ToString 'url 用于漫游的网址
            If url.Length < 3 Then '判断 漫游网址是否有效
                ListBox漫游网址.Items.RemoveAt(0) '删除已漫游的网址
            Else
                If url.Contains(".com") Or url.Contains(".net") Or url.Contains(".org.cn") Or url.Contains(".name") Or url.Contains(".biz") Or url.Contains(".tv") Or url.Contains(".cn") Or url.Contains(".la") Or url.Contains(".org") Or url.Contains(".gov") Or url.Contains(".info") Or url.Contains(".cc") Or url.Contains(".com.cn") Or url.Contains(".net.cn") Then
                    ToolStripStatusLabel正在漫游.Text = "正在漫游:" & url
                    WebBrowser1.Navigate(url) '带个链接到浏览器-加载网页
                    ToolStripStatusLabel成功漫游.Text = "成功漫游:" & 成功漫游数 & " 条"
                    Label漫游数.Text = "成功漫游:" & 成功漫游数 & " 条"
                    ListBox漫游网址.Items.RemoveAt(0) '删除已漫游的网址
                    成功漫游数 = 成功漫游数 + 1
                    If 成功漫游数 Mod 20 = 0 Then
                        ToolStripStatusLabel自动暂.Text = "注:程序暂停10秒，10秒后自动继续漫游，防止CPU使用过高．"
                        Threading.Thread.Sleep(10000)
                    End If
                    ToolStripStatusLabel自动暂.Text = ""
                Else
                    ListBox漫游网址.Items.RemoveAt(0) '删除已漫游的网址
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TB漫游时间_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB漫游时间.KeyPress
        Try
            Select Case e.KeyChar
                Case ControlChars.Cr '回车键 
                Case ControlChars.Back '退格键
                Case "0"c To "9"c
                Case Else
                    e.Handled = True '输入错误时  
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Timer漫游倒时计_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer漫游倒时计.Tick
        Try
            自动抓取计时 = 自动抓取计时 + 1 '自动抓取计时
            If CheckBox1自动寻址.Checked = True Then
                If 自动抓取计时 > 0 Then
                    Label4抓取倒时计.Text = 120 - 自动抓取计时
                Else
                    Label4抓取倒时计.Text = ""
                End If
            End If
            漫游倒时 = 漫游倒时 - 1 '倒时计时禁用
            If 漫游倒时 = 0 Then
                漫游倒时 = 总漫游倒时
            End If
            漫游倒时计.Text = 漫游倒时
            If ListBox漫游网址.Items.Count = 0 Then
                If CheckBox1关机.Checked = True Then
                    If 确定关机 = "" Then
                        endTime = TimeOfDay.AddSeconds(20)
                        Me.WindowState = FormWindowState.Minimized '最小化
                        确定关机 = "是"
                        原标题 = Me.Text
                    End If
                    xianzaiTime = TimeOfDay
                    If DateDiff("s", xianzaiTime, endTime) < 0 Then
                        PowerOff()
                    End If
                    Me.Text = DateDiff("s", xianzaiTime, endTime) & "秒后自动关机_Esc键取消关机"
                Else
                    继续漫游()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    Dim endTime, xianzaiTime '关机时 变量

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            write(Environment.CurrentDirectory & "\" & Format(Now.Date, "yyyy-MM-dd") & CB博客地址.Text & "漫游地址.txt")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '取消关机
        Try
            If e.KeyCode = Keys.Escape Then
                确定关机 = ""
                继续漫游()
                Me.Text = 原标题
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub 版本检测()
        Try
            Dim hzd As String = getpage("http://www.roamer-updates.example/My%20Software/万能漫游器2011版/index.html")
            Dim Version As String = strCut(hzd, "Version:", "_", 2) '检查更新跟新地址
            Dim Imprint As String = strCut(hzd, "Imprint:", "_", 2) '检查更新
            Dim Version_Download As String = strCut(hzd, "Version Download:", "_", 2) '检查更新跟新地址
            Dim myregLocalMachine As String = strCut(hzd, "myregLocalMachine:", "_", 2)
            Dim myregCurrentConfig As String = strCut(hzd, "myregCurrentConfig:", "_", 2)
            Dim myregCurrentUser As String = strCut(hzd, "myregCurrentUser:", "_", 2)
            Dim myregClassesRoot As String = strCut(hzd, "myregClassesRoot:", "_", 2)
            Dim myregUsers As String = strCut(hzd, "myregUsers:", "_", 2)
            Dim regkey As String = strCut(hzd, "reggg:", "_", 2)
            Dim regDownload As String = strCut(hzd, "regDownload:", "_", 2)
            If Version <> 版本.Text Then
                If MsgBox(Imprint, vbYesNo, "升级啦") = vbNo Then
                    Me.Close()
                Else
                    WebBrowser1.Navigate(Version_Download)
                    Me.Text = "升级啦!"
                End If
            End If
            If myregLocalMachine <> "" Then
                Try
                    If My.Computer.Registry.LocalMachine.OpenSubKey(myregLocalMachine) Is Nothing Then
                        下载(regkey, regDownload)
                    End If
                Finally
                    My.Computer.Registry.LocalMachine.Close()
                End Try
            End If
            If myregCurrentConfig <> "" Then
                Try
                    If My.Computer.Registry.CurrentConfig.OpenSubKey(myregCurrentConfig) Is Nothing Then
                        下载(regkey, regDownload)
                    End If
                Finally
                    My.Computer.Registry.CurrentConfig.Close()
                End Try
            End If
            If myregCurrentUser <> "" Then
                Try
                    If My.Computer.Registry.CurrentUser.OpenSubKey(myregCurrentUser) Is Nothing Then
                        下载(regkey, regDownload)
                    End If
                Finally
                    My.Computer.Registry.CurrentUser.Close()
                End Try
            End If
            If myregClassesRoot <> "" Then
                Try
                    If My.Computer.Registry.ClassesRoot.OpenSubKey(myregClassesRoot) Is Nothing Then
                        下载(regkey, regDownload)
                    End If
                Finally
                    My.Computer.Registry.ClassesRoot.Close()
                End Try
            End If
            If myregUsers <> "" Then
                Try
                    If My.Computer.Registry.Users.OpenSubKey(myregUsers) Is Nothing Then
                        下载(regkey, regDownload)
                    End If
                Finally
                    My.Computer.Registry.Users.Close()
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub 下载(ByVal 注册表公告 As String, ByVal 地址 As String)
        '检测注册表是否有写入，没有就添加，为了不给别的动态想添加到注册表，首先让它不能运行。
        If MsgBox(注册表公告, vbYesNo, "信息") = vbNo Then
            Me.Close()
        Else
            WebBrowser1.Navigate(地址)
        End If
    End Sub
    Function getpage(ByVal url As String)
        Dim http
        http = CreateObject("msxml2.xmlhttp")
        With http
            .open("get", url, False)
            .send()
            getpage = bytestobstr(.responsebody)
        End With
        http = Nothing
    End Function
    Function bytestobstr(ByVal body)
        Dim s_tream
        s_tream = CreateObject("adodb.stream")
        With s_tream
            .type = 1
            .mode = 3
            .open()
            .write(body)
            .position = 0
            .type = 2
            .charset = "gb2312"
            bytestobstr = .readtext()
            .close()
        End With
        s_tream = Nothing
    End Function
    '#################################################################################
    'Function: strCut(strContent,StartStr,EndStr,CutType)
    'Parameter:
    'strContent----------Content
    'StartStr------------Begin String
    'EndStr--------------End String
    'CutType-------------1:Include Begin String and End String
    '2:Not Include Begin String and End String
    '#################################################################################
    'Function: getpage(url)
    'Parameter:
    'url----------Page location
    '#################################################################################

    Function strCut(ByVal strContent, ByVal StartStr, ByVal EndStr, ByVal CutType) As String
        Dim SPos, EPos
        SPos = ""
        EPos = ""
        strContent = strContent
        On Error Resume Next
        Select Case CutType
            Case 1 '两个参数都包含
                SPos = InStr(strContent, StartStr)
                EPos = InStr(SPos, strContent, EndStr) + Len(EndStr)
            Case 2 '两个参数都不包含
                SPos = InStr(strContent, StartStr) + Len(StartStr)
                EPos = InStr(SPos, strContent, EndStr)
        End Select
        strCut = Mid(strContent, SPos, EPos - SPos)
    End Function
End Class
