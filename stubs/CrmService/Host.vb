' Stands in for the CRM's web server: creates the database from Schema.sql and serves Service.asmx
' of the site folder (the parent of this exe's bin) over HTTP on 127.0.0.1.
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web.Hosting

Public Module CrmHost

    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8731")
        Dim site As String = Path.GetDirectoryName(Path.GetDirectoryName(GetType(CrmHost).Assembly.Location))
        Dim dbFile As String = Path.Combine(site, "crm.db")
        File.Delete(dbFile)
        Using cn As New SqliteConnection("Data Source=" & dbFile & ";Version=3")
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(site, "Schema.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        Dim gate As Gateway = CType(ApplicationHost.CreateApplicationHost(GetType(Gateway), "/", site), Gateway)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("CRM stand-in ready at http://127.0.0.1:" & port & "/Service.asmx")
        Do
            Dim ctx As HttpListenerContext = listener.GetContext()
            Try
                Dim body As New MemoryStream()
                ctx.Request.InputStream.CopyTo(body)
                Dim names As String() = ctx.Request.Headers.AllKeys
                Dim values As String() = names.Select(Function(n) ctx.Request.Headers(n)).ToArray()
                Dim reply As Reply = gate.Process(ctx.Request.HttpMethod, ctx.Request.Url.AbsolutePath.TrimStart("/"c), ctx.Request.Url.Query.TrimStart("?"c), names, values, body.ToArray())
                ctx.Response.StatusCode = reply.Status
                For i As Integer = 0 To reply.HeaderNames.Count - 1
                    Select Case reply.HeaderNames(i)
                        Case "Content-Length"
                        Case "Content-Type" : ctx.Response.ContentType = reply.HeaderValues(i)
                        Case Else : ctx.Response.Headers.Add(reply.HeaderNames(i), reply.HeaderValues(i))
                    End Select
                Next
                ctx.Response.ContentLength64 = reply.Body.Length
                ctx.Response.OutputStream.Write(reply.Body, 0, reply.Body.Length)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.Close()
        Loop
    End Sub

End Module

' Lives in the ASP.NET application domain and runs one request at a time through HttpRuntime.
Public Class Gateway
    Inherits MarshalByRefObject

    Public Function Process(ByVal verb As String, ByVal page As String, ByVal query As String, ByVal names As String(), ByVal values As String(), ByVal body As Byte()) As Reply
        Dim wr As New ListenerWorkerRequest(verb, page, query, names, values, body)
        System.Web.HttpRuntime.ProcessRequest(wr)
        wr.Done.WaitOne()
        wr.Reply.Body = wr.Output.ToArray()
        Return wr.Reply
    End Function

    ' The host holds this object for its whole life, so its remoting lease must not run out.
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

End Class

<Serializable()> Public Class Reply
    Public Status As Integer = 200
    Public HeaderNames As New List(Of String)
    Public HeaderValues As New List(Of String)
    Public Body As Byte()
End Class

Public Class ListenerWorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly verb As String, body As Byte()
    Private ReadOnly headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Reply As New Reply
    Public ReadOnly Output As New MemoryStream()
    Public ReadOnly Done As New ManualResetEvent(False)

    Public Sub New(ByVal verb As String, ByVal page As String, ByVal query As String, ByVal names As String(), ByVal values As String(), ByVal body As Byte())
        MyBase.New(page, query, Nothing)
        Me.verb = verb
        Me.body = body
        For i As Integer = 0 To names.Length - 1
            headers(names(i)) = values(i)
        Next
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return verb
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return GetUnknownRequestHeader(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        Dim value As String = Nothing
        headers.TryGetValue(name, value)
        Return value
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Return headers.Where(Function(h) GetKnownRequestHeaderIndex(h.Key) < 0).Select(Function(h) New String() {h.Key, h.Value}).ToArray()
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Reply.Status = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        Reply.HeaderNames.Add(name)
        Reply.HeaderValues.Add(value)
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As Byte(), ByVal length As Integer)
        Output.Write(data, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        Done.Set()
    End Sub

End Class
