Imports System.IO
Imports NormeLor
Imports smaragdwork
Imports veltemex

''' <summary>
''' A run of the application for the jobs of groups B to H as the start makes it (see App): the
''' root folder's copy with the run's config lines added, the logon of "demo" with the ticket the
''' administrator issued, the start screen. From then on the host writes its trace to
''' <see cref="Log"/>: among it the ERP calls and the table selects (with the statements the jobs
''' built) that it could not make.
''' </summary>
Friend Class JobRun
    Implements IDisposable

    Public ReadOnly Run As New App()
    Public ReadOnly Log As New StringWriter
    Public ReadOnly Main As veltemex

    Sub New(Optional config As String = "")
        If config <> "" Then File.AppendAllText(Run.Disk("config/config.ini"), vbLf & config & vbLf)
        Main = Run.Start()
        Host.Options.Out = Log
        Host.Options.Verbose = True
    End Sub

    ReadOnly Property Host As Host
        Get
            Return Run.Host
        End Get
    End Property

    ''' <summary>
    ''' "class.method" as the host calls it (a button with its action parameter); True when neither an
    ''' error message nor a runtime exception (which the bridge shows as info) came.
    ''' </summary>
    Function [Call](method As String, Optional parameter As String = "") As Boolean
        Dim n As Integer = Host.Messages.Count
        Return Host.Call(method, parameter) AndAlso Not Host.Messages.Skip(n).Any(Function(m) m.Text.StartsWith("Runtime exception"))
    End Function

    ''' <summary>A request of the page: RequestInfo with "INCLUDE:name|KEY:value|...".</summary>
    Function Request(include As String, ParamArray keys() As String) As Boolean
        Return [Call]("veltemex.RequestInfo", String.Join("|", {"INCLUDE:" & include}.Concat(keys)))
    End Function

    ''' <summary>The ERP functions the run asked for since the start (the stand-in answers none).</summary>
    Function ErpCalls() As List(Of String)
        Return Traced("(ERP call ").Select(Function(l) l.Split(" "c)(0)).ToList()
    End Function

    ''' <summary>The where clauses of the ERP table selects since the start.</summary>
    Function Selects() As List(Of String)
        Return Traced("(ERP table select (no connection): ").Select(Function(l) l.Substring(0, l.Length - 1)).ToList()
    End Function

    Private Function Traced(prefix As String) As IEnumerable(Of String)
        Return Log.ToString().Split({vbLf}, StringSplitOptions.None).Select(Function(l) l.TrimEnd(vbCr(0))).
            Where(Function(l) l.Contains(prefix)).Select(Function(l) l.Substring(l.IndexOf(prefix) + prefix.Length))
    End Function

    ''' <summary>The rows of a folder of simplestring (what a job sends to the ERP).</summary>
    Shared Function Rows(f As Folder) As List(Of String)
        Return f.Cast(Of simplestring).Select(Function(s) s.content).ToList()
    End Function

    Function Said(kind As String, msgid As String) As Boolean
        Return Run.Said(kind, msgid)
    End Function

    ''' <summary>An operation of the dispatch list as the ERP would have listed it.</summary>
    Function Operation(aufnr As String, vornr As String) As rs02
        Dim op As rs02 = CType(Main.myservice.operations.AddNew(), rs02)
        op.aufnr = aufnr
        op.vornr = vornr
        Return op
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Console.Out.Write(Log.ToString())
        Run.Dispose()
    End Sub
End Class
