Imports System.IO
Imports System.Reflection
Imports NormeLor
Imports smaragdwork
Imports Xunit

' One stand-in host per process at a time (Host.Current): the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs of the application as its start makes them, on a copy of 006_veltemex/root in a temporary
''' folder with the add-on in programs\ (where 006 loads it from). Shared by veltemex.Tests and
''' s10cisaddon.Tests. The user "demo" logs on with the logon ticket that the
''' administrator issued for him (ticket user, then ticket with a key the add-on generates). Every
''' host is one run of the program: the Shared state of the application starts as in a new process.
''' </summary>
Friend Class App
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Host As Host
    Public TicketKey As String

    Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "veltemex" & Guid.NewGuid().ToString("N").Substring(0, 8))
        CopyTree(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "root"), Folder)
        Directory.CreateDirectory(Disk("temp"))
        Directory.CreateDirectory(Disk("programs"))
        For Each f As String In {"s10cisaddon.dll", "NormeLor.dll", "guinet.dll", "ChartDirector.dll"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Disk("programs/" & f), True)
        Next
    End Sub

    ''' <summary>A new run of the host on the folder (the earlier one ends).</summary>
    Function Run(user As String, Optional password As String = Nothing, Optional logonoptions As String = "") As Host
        Dim o As New HostOptions With {.User = user, .Password = If(password, user), .LogonOptions = logonoptions, .Out = Console.Out}
        Host = New Host(Folder, GetType(Global.veltemex.veltemex).Assembly.Location, o)
        FreshProcess()
        Return Host
    End Function

    ''' <summary>The administrator's run: ticket user "demo" and a ticket for him, valid for days.</summary>
    Function IssueTicket(Optional days As Integer = 30) As String
        Run("admin")
        Assert.True(Host.Run({"veltemex.ticketuser_goto_createnew", "veltemex.ticketuser.username=demo", "veltemex.ticketuser.email=demo@example.com", "veltemex.ticketuser_saveNew",
                              "user.mycisconfig.tickets_generate_minlength=8", "user.mycisconfig.tickets_generate_maxlength=10",
                              "veltemex.ticket_goto_createnew", "veltemex.ticket.username=demo", "veltemex.ticket.valid_days=" & days, "veltemex.ticket_saveNew"}), String.Join(" | ", Host.Messages))
        TicketKey = CStr(Host.Slot("veltemex.ticket.key"))
        Return TicketKey
    End Function

    ''' <summary>The start: logon of "demo" with his ticket, then the start screen that logon chose.</summary>
    Function Start() As Global.veltemex.veltemex
        If TicketKey Is Nothing Then IssueTicket()
        Run("demo", logonoptions:="ticket=" & TicketKey)
        Assert.True(Host.Run({"user.on_logon", "user.logon"}), String.Join(" | ", Host.Messages))
        Assert.True(Host.ShowStartScreen())
        Return CType(Host.ClassRep("veltemex"), Global.veltemex.veltemex)
    End Function

    Function Said(kind As String, msgid As String) As Boolean
        Return Host.Messages.Any(Function(m) m.Kind = kind AndAlso m.Text.Contains(msgid))
    End Function

    Function Disk(relative As String) As String
        Return Path.Combine(Folder, relative)
    End Function

    ''' <summary>
    ''' Sets the Shared fields of the application's and the add-on's classes back to their values in
    ''' a new process: the defaults, then the Shared initialisers.
    ''' </summary>
    Private Shared Sub FreshProcess()
        For Each a As [Assembly] In {GetType(Global.veltemex.veltemex).Assembly, GetType(Global.s10cisaddon.addon).Assembly}
            For Each t As Type In a.GetTypes()
                If t.ContainsGenericParameters Then Continue For
                For Each f As FieldInfo In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If Not f.IsLiteral Then f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
                Next
                If t.TypeInitializer IsNot Nothing Then t.TypeInitializer.Invoke(Nothing, Nothing)
            Next
        Next
    End Sub

    Private Shared Sub CopyTree(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d As String In Directory.GetDirectories(source)
            CopyTree(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class
