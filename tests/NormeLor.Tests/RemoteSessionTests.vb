Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Web
Imports Xunit

''' <summary>
''' RemoteSession off the host: the queue goes to the server as one "url:vbremote;" batch and the
''' reply's imp: and msg: entries come back into the imported objects and Messages. The server
''' is a local HttpListener that answers like the remote side.
''' </summary>
Public Class RemoteSessionTests

    ''' <summary>
    ''' The import target: the reply's name and qty columns are matched to these public properties.
    ''' </summary>
    Public Class Row
        Public Property name As String
        Public Property qty As Integer
        Public Function Clone() As Object
            Return MemberwiseClone()
        End Function
    End Class

    ''' <summary>
    ''' Exported as "order=id=7,note=x%2Cy,", with the type name in lower case, then each property
    ''' as name=value, and the comma inside a value escaped.
    ''' </summary>
    Public Class Order
        Public Property id As Integer
        Public Property note As String
    End Class

    ''' <summary>
    ''' Answers rlogon with a session id and execute with the given reply; keeps the params sent.
    ''' </summary>
    Private Class Server
        Implements IDisposable
        Public ReadOnly Url As String
        Public Params As String
        Private ReadOnly listener As New HttpListener
        Private ReadOnly reply As String

        Public Sub New(reply As String)
            Me.reply = reply
            ' Port 0 makes the operating system pick a free port; the probe is stopped only to
            ' free that port for the HttpListener.
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Url = "http://localhost:" & port
            listener.Prefixes.Add(Url & "/")
            listener.Start()
            ' A background thread does not keep the test process alive once the tests end.
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub Serve()
            While listener.IsListening
                Dim ctx As HttpListenerContext
                Try
                    ' GetContext throws once Dispose closes the listener, and that ends the loop.
                    ctx = listener.GetContext()
                Catch
                    Return
                End Try
                ' The body is read as a form: any request other than execute, such as the logon,
                ' gets "S1" as its answer, while execute stores its params for the test and
                ' answers with the given reply.
                Dim form = HttpUtility.ParseQueryString(New IO.StreamReader(ctx.Request.InputStream).ReadToEnd())
                Dim answer As String = "S1"
                If form("MfcISAPICommand") = "execute" Then
                    Params = form("params")
                    answer = reply
                End If
                Dim b As Byte() = Text.Encoding.UTF8.GetBytes(answer)
                ctx.Response.OutputStream.Write(b, 0, b.Length)
                ctx.Response.Close()
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub
    End Class

    <Fact>
    Public Sub ExecuteSendsTheQueueAndReadsImportsAndMessages()
        ' The reply is "ok:" followed by ";"-separated entries; the message entry decodes [comma]
        ' to "," and %20 to a space, giving "a,b c". For qty the test expects 1 for both rows, so
        ' the "~" in its second place yields the same value as the first.
        Using srv As New Server("ok:imp:0.rows=foldersize=2,name=A,B,qty=1,~,;msg:E,a&[comma]b%20c,why,3")
            Dim rs As New RemoteSession(srv.Url)
            Assert.True(rs.Login("u", "p"))
            Dim rows As New List(Of Row)
            rs.RemoteCall("save")
            rs.Export(New Order With {.id = 7, .note = "x,y"})
            rs.Import(rows, "rows")

            Assert.True(rs.Execute())

            ' The queue goes out in call order after the leading "url:vbremote;": the remote call,
            ' the export, then the import with index 0, the list's type name and its property
            ' names.
            Assert.Equal("url:vbremote;rcl:save;exp:order=id=7,note=x%2Cy,;imp:rows=0.List`1:name,qty,;", srv.Params)
            Assert.Equal({"A", "B"}, rows.Select(Function(r) r.name).ToArray())
            Assert.Equal({1, 1}, rows.Select(Function(r) r.qty).ToArray())
            Dim m As RemoteSessionMessage = Assert.Single(rs.Messages)
            Assert.Equal("E", m.Type)
            Assert.Equal("a,b c", m.Message)
            Assert.Equal("why", m.Explanation)
            Assert.Equal(3, m.CallNumber)
            ' A message of type "E" counts as an error here.
            Assert.True(rs.AnyErrorMessage())
        End Using
    End Sub

    <Fact>
    Public Sub ExecuteRefusesAReplyThatIsNotOk()
        ' A reply without the "ok" prefix makes Execute return False, and the whole reply becomes
        ' the explanation of the single message.
        Using srv As New Server("Error: session expired")
            Dim rs As New RemoteSession(srv.Url)
            rs.Login("u", "p")
            rs.RemoteCall("save")
            Assert.False(rs.Execute())
            Assert.Equal("Error: session expired", Assert.Single(rs.Messages).Explanation)
        End Using
    End Sub

    <Fact>
    Public Sub ExecuteWithoutLoginReportsIt()
        ' Without Login, Execute reports a single "Login missing" message and returns False.
        Dim rs As New RemoteSession("http://localhost:1")
        rs.RemoteCall("save")
        Assert.False(rs.Execute())
        Assert.Equal("Login missing", Assert.Single(rs.Messages).Message)
    End Sub
End Class
