'Stand-in for the web: a small HTTP server on 127.0.0.1 that answers GET requests, in proxy form
'(GET http://host/path, as http_proxy sends them) or origin form (Host header), from the files
'under <root>/<host>/<path> (index.html for a folder), 404 otherwise. One line a request.
'Usage: webserver PORT [ROOT]   (ROOT defaults to the www folder beside this project)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Module WebServer
    Private 根目录 As String
    Sub Main(ByVal args As String())
        根目录 = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "www")))
        Dim 监听 As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        监听.Start()
        Console.WriteLine("serving " & 根目录 & " on 127.0.0.1:" & args(0))
        Do
            Dim 客户 As TcpClient = 监听.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub(s) 应答(客户))
        Loop
    End Sub
    Sub 应答(ByVal 客户 As TcpClient)
        Try
            Using 流 As NetworkStream = 客户.GetStream()
                Dim 读 As New StreamReader(流, Encoding.ASCII)
                Dim 请求行 As String() = Split(读.ReadLine(), " ")
                Dim 主机 As String = ""
                Dim 行 As String = 读.ReadLine()
                Do While 行 <> ""
                    If 行.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then 主机 = 行.Substring(5).Trim()
                    行 = 读.ReadLine()
                Loop
                Dim 地址 As Uri = If(请求行(1).StartsWith("http://"), New Uri(请求行(1)), New Uri("http://" & 主机 & 请求行(1)))
                Dim 文件 As String = Path.Combine(根目录, 地址.Host, Uri.UnescapeDataString(地址.AbsolutePath).TrimStart("/"c))
                If Directory.Exists(文件) Then 文件 = Path.Combine(文件, "index.html")
                Dim 状态 As String = If(请求行(0) = "GET" AndAlso File.Exists(文件), "200 OK", "404 Not Found")
                Dim 内容 As Byte() = If(状态 = "200 OK", File.ReadAllBytes(文件), Encoding.ASCII.GetBytes("not found"))
                Dim 头 As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 " & 状态 & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & 内容.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                流.Write(头, 0, 头.Length)
                流.Write(内容, 0, 内容.Length)
                Console.WriteLine(请求行(0) & " " & 地址.AbsoluteUri & " " & 状态.Substring(0, 3))
            End Using
        Catch ex As Exception
            Console.WriteLine("bad request: " & ex.Message)
        Finally
            客户.Close()
        End Try
    End Sub
End Module
