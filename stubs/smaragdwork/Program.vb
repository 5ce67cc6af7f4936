' The console of the stand-in for the host program smaragdwork.exe (see Host.vb): starts the host
' on a root folder and a business assembly, runs the named methods, shows the start screen and
' prints the slots the run changed.
'
'   smaragdwork.exe --root <folder> --assembly <dll> [--user u] [--password p] [--language l]
'       [--dateformat f] [--decimalseparator s] [--logonoptions "a=1;b"] [--temp folder-in-root]
'       [--system id] [--anonymous] [--sapuserlogon] [--history class.slot=value] [--verbose]
'       [--upload name=file] class.method | class.method(actionparameter) | class.slot=value ...
'   The commands up to the last logon method (on_logon, logon) are the logon step; then the host
'   shows the start screen that logon chose, and the commands after it are the user's actions.
'   --upload hands the host a file uploaded through a field that holds name (type the name into
'   the field's slot, e.g. veltemex.myclist.ufilename=name).
'   A class names the class's one object; a path reaches further, e.g. main.tree[0].on_click or
'   veltemex.ticket.username=demo. A logon method ending with an error message stops the run.
'   smaragdwork.exe --entries <dll> ...    prints shim/entries.h for the Declares of the assemblies
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices

Module Program
    Function Main(args As String()) As Integer
        If args.Length > 0 AndAlso args(0) = "--entries" Then Return Entries(args.Skip(1))
        Dim o As New HostOptions
        Dim root As String = Nothing, asm As String = Nothing
        Dim commands As New List(Of String)
        Dim i As Integer = 0
        While i < args.Length
            Dim a As String = args(i)
            Dim nextArg As Func(Of String) = Function()
                                                 i += 1
                                                 If i >= args.Length Then Throw New ArgumentException(a & " needs a value")
                                                 Return args(i)
                                             End Function
            Select Case a
                Case "--root" : root = nextArg()
                Case "--assembly" : asm = nextArg()
                Case "--user" : o.User = nextArg()
                Case "--password" : o.Password = nextArg()
                Case "--language" : o.Language = nextArg()
                Case "--dateformat" : o.DateFormat = nextArg()
                Case "--decimalseparator" : o.DecimalSeparator = nextArg()
                Case "--logonoptions" : o.LogonOptions = nextArg()
                Case "--temp" : o.TempPath = nextArg()
                Case "--system" : o.SystemId = nextArg()
                Case "--anonymous" : o.Anonymous = True
                Case "--sapuserlogon" : o.SapUserLogon = True
                Case "--verbose" : o.Verbose = True
                Case "--history"
                    Dim h As String = nextArg()
                    Dim eq As Integer = h.IndexOf("="c)
                    Dim v As String = h.Substring(eq + 1)
                    ' A path is kept in the host's Windows form, as the business code cuts paths at "\".
                    If Directory.Exists(v) OrElse File.Exists(v) Then v = Path.GetFullPath(v).Replace("/"c, "\"c)
                    o.History.Add(New KeyValuePair(Of String, String)(h.Substring(0, eq), v))
                Case "--upload"
                    Dim u As String = nextArg()
                    Dim eq As Integer = u.IndexOf("="c)
                    o.Uploads(u.Substring(0, eq)) = Path.GetFullPath(u.Substring(eq + 1))
                Case Else
                    If a.StartsWith("--") Then
                        Console.Error.WriteLine("unknown option " & a)
                        Return 2
                    End If
                    commands.Add(a)
            End Select
            i += 1
        End While
        If root Is Nothing OrElse asm Is Nothing Then
            Console.Error.WriteLine("usage: smaragdwork.exe --root <folder> --assembly <dll> [options] class.method ...")
            Return 2
        End If
        Dim host As New Host(root, asm, o)
        If o.Verbose Then
            For Each n As String In Natives.Unregistered()
                Console.WriteLine("   (shim entry not provided: " & n & ")")
            Next
        End If
        Dim logon As Integer = commands.FindLastIndex(AddressOf Host.IsLogon)
        Dim ok As Boolean = host.Run(commands.Take(logon + 1))
        If ok Then host.ShowStartScreen()
        If ok Then ok = host.Run(commands.Skip(logon + 1))
        host.PrintChanges(Console.Out)
        Return If(ok, 0, 1)
    End Function

    ''' <summary>
    ''' The shim's entry list: every method the assemblies bind to "smaragdwork.exe". Entries whose
    ''' signature differs from the stand-in's delegate are named on the error output.
    ''' </summary>
    Private Function Entries(paths As IEnumerable(Of String)) As Integer
        Dim names As New SortedSet(Of String)(StringComparer.Ordinal)
        Dim table As Dictionary(Of String, [Delegate]) = Natives.Table()
        Dim bad As Integer = 0
        For Each p As String In paths
            Dim a As [Assembly] = [Assembly].LoadFrom(Path.GetFullPath(p))
            Dim types() As Type
            Try
                types = a.GetTypes()
            Catch e As ReflectionTypeLoadException
                types = e.Types.Where(Function(t) t IsNot Nothing).ToArray()
            End Try
            For Each t As Type In types
                For Each m As MethodInfo In t.GetMethods(BindingFlags.DeclaredOnly Or BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                    If (m.Attributes And MethodAttributes.PinvokeImpl) = 0 Then Continue For
                    Dim d As DllImportAttribute = CType(m.GetCustomAttributes(GetType(DllImportAttribute), False).FirstOrDefault(), DllImportAttribute)
                    If d Is Nothing OrElse Not String.Equals(d.Value, "smaragdwork.exe", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim n As String = If(String.IsNullOrEmpty(d.EntryPoint), m.Name, d.EntryPoint)
                    names.Add(n)
                    Dim mine As [Delegate] = Nothing
                    If Not table.TryGetValue(n, mine) Then
                        Console.Error.WriteLine("not provided by the stand-in: " & n)
                        bad += 1
                    ElseIf Signature(mine.Method) <> Signature(m) Then
                        Console.Error.WriteLine("signature differs: " & n & " declared " & Signature(m) & ", stand-in " & Signature(mine.Method))
                        bad += 1
                    End If
                Next
            Next
        Next
        Console.WriteLine("/* Generated by: mono smaragdwork.exe --entries <assemblies>; one ENTRY per host entry point that the project binds with Lib ""smaragdwork.exe"". */")
        For Each n As String In names
            Console.WriteLine("ENTRY(" & n & ")")
        Next
        Return If(bad = 0, 0, 1)
    End Function

    Private Function Signature(m As MethodInfo) As String
        Return "(" & String.Join(", ", m.GetParameters().Select(Function(p) p.ParameterType.Name)) & ") As " & m.ReturnType.Name
    End Function
End Module
