Imports System.IO
Imports System.Reflection
Imports smaragdwork
Imports Xunit

' One stand-in host per process at a time (Host.Current): the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A run of the application (006) as its start makes it, on a copy of 006_veltemex/root in a
''' temporary folder with this build of the add-on in programs\, where 006 loads it from. The user
''' "demo" logs on with a ticket the administrator issued him. 006 keeps the add-on it loaded in
''' Shared fields: each host starts them as a new process has them.
''' </summary>
Friend Class Run
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Host As Host
    Public TicketKey As String

    Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "s10cisaddon" & Guid.NewGuid().ToString("N").Substring(0, 8))
        CopyTree(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "root"), Folder)
        Directory.CreateDirectory(Disk("programs"))
        For Each f As String In {"s10cisaddon.dll", "NormeLor.dll", "guinet.dll", "ChartDirector.dll"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Disk("programs/" & f), True)
        Next
    End Sub

    ''' <summary>A new run of the host on the folder (the earlier one ends).</summary>
    Function Begin(user As String, Optional logonoptions As String = "") As Host
        Host = New Host(Folder, GetType(veltemex.veltemex).Assembly.Location, New HostOptions With {.User = user, .Password = user, .LogonOptions = logonoptions, .Out = TextWriter.Null})
        For Each a As [Assembly] In {GetType(veltemex.veltemex).Assembly, GetType(addon).Assembly}
            For Each t As Type In a.GetTypes()
                If t.ContainsGenericParameters Then Continue For
                For Each f As FieldInfo In t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If Not f.IsLiteral Then f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
                Next
                If t.TypeInitializer IsNot Nothing Then t.TypeInitializer.Invoke(Nothing, Nothing)
            Next
        Next
        Return Host
    End Function

    ''' <summary>
    ''' The administrator issues "demo" a ticket (its key made by the add-on); "demo" logs on with it
    ''' and sees the start screen.
    ''' </summary>
    Function Start() As veltemex.veltemex
        Begin("admin")
        Assert.True(Host.Run({"veltemex.ticketuser_goto_createnew", "veltemex.ticketuser.username=demo", "veltemex.ticketuser.email=demo@example.com", "veltemex.ticketuser_saveNew",
                              "user.mycisconfig.tickets_generate_minlength=8", "user.mycisconfig.tickets_generate_maxlength=10",
                              "veltemex.ticket_goto_createnew", "veltemex.ticket.username=demo", "veltemex.ticket.valid_days=30", "veltemex.ticket_saveNew"}))
        TicketKey = CStr(Host.Slot("veltemex.ticket.key"))
        Begin("demo", "ticket=" & TicketKey)
        Assert.True(Host.Run({"user.on_logon", "user.logon"}))
        Assert.True(Host.ShowStartScreen())
        Return CType(Host.ClassRep("veltemex"), veltemex.veltemex)
    End Function

    Function Disk(relative As String) As String
        Return Path.Combine(Folder, relative)
    End Function

    Private Shared Sub CopyTree(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)), True)
        Next
        For Each d As String In Directory.GetDirectories(source)
            CopyTree(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class
