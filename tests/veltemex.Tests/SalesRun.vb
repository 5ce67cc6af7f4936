Imports System.IO
Imports NormeLor
Imports smaragdwork
Imports veltemex
Imports Xunit

''' <summary>
''' A run of the application for the sales jobs as the start makes it (see App): the root folder's
''' copy with the run's config lines added, the ticket the administrator issued, the logon of
''' "demo" and the start screen. From then on the host writes its trace (among it the ERP calls
''' that it could not make) to <see cref="Log"/>.
''' </summary>
Friend Class jobssalesRun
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

    ''' <summary>"class.method" as the host calls it (a button with its action parameter); True when no error came.</summary>
    Function [Call](method As String, Optional parameter As String = "") As Boolean
        Return Host.Call(method, parameter)
    End Function

    ''' <summary>The ERP functions the run asked for since the start (the stand-in answers none).</summary>
    Function ErpCalls() As List(Of String)
        Return Log.ToString().Split({vbLf}, StringSplitOptions.None).
            Where(Function(l) l.Contains("(ERP call ")).
            Select(Function(l) l.Substring(l.IndexOf("ERP call ") + 9).Split(" "c)(0)).ToList()
    End Function

    ''' <summary>The rows of a folder of simplestring (what a job sends to the ERP).</summary>
    Shared Function Rows(f As Folder) As List(Of String)
        Return f.Cast(Of simplestring).Select(Function(s) s.content).ToList()
    End Function

    ''' <summary>Whether the host showed a message of the kind whose text holds the given text.</summary>
    Function Said(kind As String, text As String) As Boolean
        Return Host.Messages.Any(Function(m) m.Kind = kind AndAlso m.Text.Contains(text))
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Run.Dispose()
    End Sub
End Class
