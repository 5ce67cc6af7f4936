Imports System.IO
Imports develop
Imports NormeLor
Imports smaragdwork
Imports Xunit

' One stand-in host per process at a time (Host.Current): the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A run of the workbench as the start makes it: a copy of 002_develop/root in a temporary folder
''' (its name has capitals, as a user's path may),
''' the stand-in host on it with develop.dll, the user and the project from the input history.
''' </summary>
Friend Class Workbench
    Implements IDisposable

    Public ReadOnly Folder As String
    Public ReadOnly Host As Host

    Sub New(Optional project As String = "demo", Optional password As String = "s10")
        Folder = Path.Combine(Path.GetTempPath(), "Develop" & Guid.NewGuid().ToString("N").Substring(0, 8))
        CopyTree(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "root"), Folder)
        Dim o As New HostOptions With {.User = "administrator", .Password = password, .Out = Nothing}
        If project <> "" Then o.History.Add(New KeyValuePair(Of String, String)("main.project", Win("projects/" & project)))
        Host = New Host(Folder, GetType(main).Assembly.Location, o)
    End Sub

    ''' <summary>An absolute path below the run's folder in the "\" form the workbench works with.</summary>
    Function Win(relative As String) As String
        Return Path.Combine(Folder, relative).Replace("/", "\")
    End Function

    Function Disk(relative As String) As String
        Return Path.Combine(Folder, relative)
    End Function

    ''' <summary>Logon and workspace, as the start of 002 runs them.</summary>
    Function Start() As main
        Assert.True(Host.Run({"main.logon", "main.on_init_workspace"}))
        Return CType(Host.ClassRep("main"), main)
    End Function

    ''' <summary>A button or click on an object of the screen: the host's CallByName on its wrapper.</summary>
    Function Click(o As Any, method As String) As Boolean
        Dim errors As Integer = Host.Messages.Where(Function(m) m.Kind = "error").Count()
        Assert.NotEqual(0, o.ic.CallByName(method, -1))
        Return Host.Messages.Where(Function(m) m.Kind = "error").Count() = errors
    End Function

    Function Said(kind As String, msgid As String) As Boolean
        Return Host.Messages.Any(Function(m) m.Kind = kind AndAlso m.Text.StartsWith(msgid))
    End Function

    Shared Function Node(f As Folder, label As String) As treemain
        Return f.Cast(Of treemain).Single(Function(n) n.nodelabel = label)
    End Function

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
