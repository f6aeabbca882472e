'Stand-in for the COM class msxml2.xmlhttp (there is no COM here): a real HTTP request
'through .NET's web client, which honours http_proxy; only the members getpage calls.
Imports System.Net
Imports System.Runtime.InteropServices
<ProgId("msxml2.xmlhttp")> _
Public Class XmlHttp
    Private 请求 As WebRequest
    Private 内容 As Byte()
    Public Sub open(ByVal method As String, ByVal url As String, ByVal async As Boolean)
        请求 = WebRequest.Create(url)
        请求.Method = UCase(method)
    End Sub
    Public Sub send()
        Using 回应 As WebResponse = 请求.GetResponse(), 流 As IO.Stream = 回应.GetResponseStream(), 缓存 As New IO.MemoryStream
            流.CopyTo(缓存)
            内容 = 缓存.ToArray()
        End Using
    End Sub
    Public ReadOnly Property responsebody As Byte()
        Get
            Return 内容
        End Get
    End Property
End Class
