' Stand-in host of the FENBEDOR web service: runs the ASP.NET service of this folder in-process
' on 127.0.0.1 (port 8090, or the first argument) under /FENBEDOR_WS/.
Imports System.Net
Imports System.Web.Hosting

Public Class Host
    Inherits MarshalByRefObject

    Shared Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8090)
        Dim site As String = AppDomain.CurrentDomain.BaseDirectory
        Dim aspNet As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/FENBEDOR_WS", site), Host)
        aspNet.Serve(port)
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Sub Serve(ByVal port As Integer)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Console.WriteLine("FENBEDOR_WS listening on port " & port)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() System.Web.HttpRuntime.ProcessRequest(New WorkerRequest(context)))
        Loop
    End Sub

End Class

''' <summary>Hands one HttpListener request to ASP.NET and writes its answer back.</summary>
Public Class WorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly context As HttpListenerContext
    Private ReadOnly body As Byte()
    Private ReadOnly answer As New IO.MemoryStream()

    Public Sub New(ByVal context As HttpListenerContext)
        MyBase.New(context.Request.Url.AbsolutePath.Substring(System.Web.HttpRuntime.AppDomainAppVirtualPath.Length).TrimStart("/"c), context.Request.Url.Query.TrimStart("?"c), Nothing)
        Me.context = context
        Dim buffer As New IO.MemoryStream()
        context.Request.InputStream.CopyTo(buffer)
        body = buffer.ToArray()
    End Sub

    ' SimpleWorkerRequest would take what follows the first folder of the page as path info.
    Public Overrides Function GetUriPath() As String
        Return context.Request.Url.AbsolutePath
    End Function

    Public Overrides Function GetFilePath() As String
        Return GetUriPath()
    End Function

    Public Overrides Function GetPathInfo() As String
        Return ""
    End Function

    ''' <summary>
    ''' SimpleWorkerRequest reports every request as GET; this override passes on the listener's
    ''' verb, so that the POSTs of SOAP calls reach the service.
    ''' </summary>
    Public Overrides Function GetHttpVerbName() As String
        Return context.Request.HttpMethod
    End Function

    Public Overrides Function GetLocalPort() As Integer
        Return context.Request.LocalEndPoint.Port
    End Function

    Public Overrides Function GetServerName() As String
        Return context.Request.Url.Host
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return context.Request.Headers(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Dim headers As New List(Of String())
        For Each name As String In context.Request.Headers.AllKeys
            If GetKnownRequestHeaderIndex(name) < 0 Then headers.Add(New String() {name, context.Request.Headers(name)})
        Next
        Return headers.ToArray()
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function

    ''' <summary>
    ''' HttpWorkerRequest answers False here; this override answers True because the constructor has
    ''' already read the whole request body.
    ''' </summary>
    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        context.Response.StatusCode = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        If name = "Content-Type" Then
            context.Response.ContentType = value
        ElseIf name <> "Content-Length" AndAlso name <> "Transfer-Encoding" Then
            context.Response.Headers(name) = value
        End If
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        answer.Write(data, 0, length)
    End Sub

    Public Overrides Sub SendResponseFromFile(ByVal filename As String, ByVal offset As Long, ByVal length As Long)
        Dim data As Byte() = IO.File.ReadAllBytes(filename)
        answer.Write(data, CInt(offset), CInt(If(length < 0, data.Length - offset, length)))
    End Sub

    Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
    End Sub

    ' The whole answer is sent at once, so that it carries its Content-Length.
    Public Overrides Sub EndOfRequest()
        context.Response.ContentLength64 = answer.Length
        context.Response.OutputStream.Write(answer.ToArray(), 0, CInt(answer.Length))
        context.Response.Close()
        Console.WriteLine(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath & " " & context.Response.StatusCode)
    End Sub

End Class
