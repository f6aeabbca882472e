'Stand-in for the browser engine that Mono's WebBrowser control loads when
'MONO_BROWSER_ENGINE=webkit (assembly mono-webkit, type Mono.WebKit.WebBrowser). It renders
'nothing: Navigation.Go fetches the page over HTTP (http_proxy is honoured), offers its links as
'A elements whose href is the absolute address, and raises the load events on the thread of the
'WebBrowser control that loaded the engine. Every other member stays empty.
'Visual Basic can't declare an event whose delegate returns a value (IWebBrowser.CreateNewWindow),
'so the engine and its DOM objects are transparent proxies that answer calls by member name.
Imports System.Collections.Generic
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Namespace Mono.WebKit
    <引擎特性()> _
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)> _
    Public Class 引擎特性
        Inherits ProxyAttribute
        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New 引擎().GetTransparentProxy()
        End Function
    End Class

    '接口对象：调用按成员名交给 应答；应答里没有的成员返回空值
    Public Class 接口对象
        Inherits RealProxy
        Implements IRemotingTypeInfo
        Public ReadOnly 应答 As New Dictionary(Of String, Func(Of Object(), Object))
        Public Sub New()
            MyBase.New(GetType(MarshalByRefObject))
            应答("Equals") = Function(a) a(0) Is GetTransparentProxy()
        End Sub
        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(msg, IConstructionCallMessage), GetTransparentProxy())
            End If
            Dim 调用 As IMethodCallMessage = CType(msg, IMethodCallMessage)
            Dim 结果 As Object = Nothing
            Dim 处理 As Func(Of Object(), Object) = Nothing
            If 应答.TryGetValue(调用.MethodName, 处理) Then
                结果 = 处理(调用.Args)
            Else
                Dim 类型 As Type = CType(调用.MethodBase, MethodInfo).ReturnType
                If 类型.IsValueType AndAlso 类型 IsNot GetType(Void) Then 结果 = Activator.CreateInstance(类型)
            End If
            Return New ReturnMessage(结果, Nothing, 0, 调用.LogicalCallContext, 调用)
        End Function
        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return True
        End Function
        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName
    End Class

    '引擎：IWebBrowser 与 INavigation
    Public Class 引擎
        Inherits 接口对象
        Private 控件 As Control
        Private 文档 As Object
        Private ReadOnly 事件 As New Dictionary(Of String, [Delegate])
        Public Sub New()
            应答("Load") = Function(a)
                             控件 = Control.FromHandle(CType(a(0), IntPtr))
                             Return True
                         End Function
            应答("get_Initialized") = Function(a) 控件 IsNot Nothing
            应答("get_Navigation") = Function(a) GetTransparentProxy()
            应答("get_Document") = Function(a) 文档
            For Each 名称 As String In {"LoadStarted", "LoadCommited", "LoadFinished"}
                Dim n As String = 名称
                事件(n) = Nothing
                应答("add_" & n) = Function(a) 设事件(n, [Delegate].Combine(事件(n), CType(a(0), [Delegate])))
                应答("remove_" & n) = Function(a) 设事件(n, [Delegate].Remove(事件(n), CType(a(0), [Delegate])))
            Next
            应答("Go") = Function(a)
                           Dim url As String = TryCast(a(0), String)
                           If url IsNot Nothing Then ThreadPool.QueueUserWorkItem(Sub(s) 加载(url))
                           Return Nothing
                       End Function
        End Sub
        Private Function 设事件(ByVal 名称 As String, ByVal 处理 As [Delegate]) As Object
            事件(名称) = 处理
            Return Nothing
        End Function
        Private Sub 发出(ByVal 名称 As String, ByVal e As Object)
            If 事件(名称) IsNot Nothing Then 事件(名称).DynamicInvoke(GetTransparentProxy(), e)
        End Sub
        '取网页，在控件的线程上依次发出加载事件；取不到的网页也会完成，只是没有链接
        Private Sub 加载(ByVal url As String)
            Dim html As String = ""
            Try
                Using 客户端 As New WebClient
                    html = 客户端.DownloadString(url)
                End Using
            Catch ex As System.Exception
            End Try
            Dim 新文档 As Object = 建文档(url, html)
            Try
                控件.BeginInvoke(New MethodInvoker(Sub()
                                                       发出("LoadStarted", New LoadStartedEventArgs(url, ""))
                                                       文档 = 新文档
                                                       发出("LoadCommited", New LoadCommitedEventArgs(url))
                                                       发出("LoadFinished", New LoadFinishedEventArgs(url))
                                                   End Sub))
            Catch ex As InvalidOperationException
                '控件已经关闭
            End Try
        End Sub
        '文档：Url 与 GetElementsByTagName("A")
        Private Shared Function 建文档(ByVal url As String, ByVal html As String) As Object
            Dim 链接 As New ArrayList
            ' Only <a> tags that carry an href become elements here, and the regex also picks up
            ' tags inside comments or scripts. A DOM's GetElementsByTagName("A") instead returns
            ' every parsed A element, with or without href.
            For Each m As Match In Regex.Matches(html, "<a\s[^>]*?href\s*=\s*[""']?([^""'\s>]*)", RegexOptions.IgnoreCase)
                Dim href As String = WebUtility.HtmlDecode(m.Groups(1).Value)
                Dim 地址 As Uri = Nothing
                If Uri.TryCreate(New Uri(url), href, 地址) Then href = 地址.AbsoluteUri
                Dim 元素 As New 接口对象
                Dim 值 As String = href
                元素.应答("GetAttribute") = Function(a) If(String.Equals(a(0), "href", StringComparison.OrdinalIgnoreCase), 值, "")
                元素.应答("get_TagName") = Function(a) "A"
                链接.Add(元素.GetTransparentProxy())
            Next
            Dim 文档 As New 接口对象
            文档.应答("get_Url") = Function(a) url
            文档.应答("GetElementsByTagName") = Function(a) 建集合(If(String.Equals(a(0), "A", StringComparison.OrdinalIgnoreCase), 链接, New ArrayList))
            Return 文档.GetTransparentProxy()
        End Function
        Private Shared Function 建集合(ByVal 元素 As ArrayList) As Object
            Dim 集合 As New 接口对象
            集合.应答("GetEnumerator") = Function(a) 元素.GetEnumerator()
            集合.应答("get_Count") = Function(a) 元素.Count
            集合.应答("get_Item") = Function(a) 元素(CInt(a(0)))
            Return 集合.GetTransparentProxy()
        End Function
    End Class
End Namespace
