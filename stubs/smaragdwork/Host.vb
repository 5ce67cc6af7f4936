' Stand-in for the host program smaragdwork.exe, the native web application server in which
' NormeLor (003), the application (006 with 001) and the workbench (002) run. It is not in this
' repository and is not rebuilt; this stand-in does the host's part and no more: it makes
' records, their NormeLor wrappers and business objects (one Factory per class,
' SmaragdObject.OnCreate, Folder.OnCreate), fills the session record, calls parameterless
' business methods by name (SmaragdObject.CallByName), shows screens by running their on_init_
' and on_enter_ methods, prints messages, hands a database read or update to the class's
' DatabaseRead_/DatabaseUpdate_ method where it has one, and answers the other database and ERP
' calls as a host with no connection. Tests use it in process through this class; the console
' program is a thin wrapper.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>What the host takes from its command line for the session.</summary>
Public Class HostOptions
    Public User As String = "demo"
    Public Password As String = Nothing
    Public Language As String = "de"
    ''' <summary>The host's notation: d day, m month, y year, e.g. "d.m.y" for 05.03.2025.</summary>
    Public DateFormat As String = "d.m.y"
    Public DecimalSeparator As String = ","
    Public LogonOptions As String = ""
    ''' <summary>The temp folder relative to the root, as the code joins it (RootPath\TempPath\...) and links it.</summary>
    Public TempPath As String = "temp"
    Public SystemId As String = "local"
    Public Anonymous As Boolean = False
    Public SapUserLogon As Boolean = False
    ''' <summary>Input history per "class.slot" (newest first), as the host keeps it per user.</summary>
    Public History As New List(Of KeyValuePair(Of String, String))
    ''' <summary>Files uploaded through the browser: the path of each, by the name its upload field holds.</summary>
    Public Uploads As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Where the host prints screens and messages; Nothing prints nothing.</summary>
    Public Out As TextWriter = Console.Out
    Public Verbose As Boolean = False
End Class

''' <summary>A message the host showed or logged: kind is "error", "info" or "log".</summary>
Public Class HostMessage
    Public Kind As String
    Public Text As String
    Public Explanation As String
    Public Overrides Function ToString() As String
        Return "[" & Kind & "] " & Text & If(Explanation <> "", " | " & Explanation, "")
    End Function
End Class

Public Class Host
    ''' <summary>The host the native entries serve; one at a time per process.</summary>
    Public Shared Current As Host

    Public ReadOnly RootPath As String
    Public ReadOnly AssemblyPath As String
    Public ReadOnly Options As HostOptions
    Public ReadOnly Messages As New List(Of HostMessage)
    ''' <summary>Screens and dialogs shown, as "class.screen".</summary>
    Public ReadOnly Screens As New List(Of String)
    ''' <summary>Other things the host was asked to do: database and ERP calls, windows, logoff, ...</summary>
    Public ReadOnly Events As New List(Of String)
    Friend ActionParameter As String = ""
    Friend ReadOnly UserOptions As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private ReadOnly catalog As Catalog
    Private ReadOnly classes As New Dictionary(Of String, HostClass)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>This host's records, in the order they were made.</summary>
    Private ReadOnly records As New List(Of Record)
    ''' <summary>
    ''' Every record of the process by handle: business objects kept in Shared fields by one host
    ''' (tests start several) stay tied to their own records.
    ''' </summary>
    Private Shared ReadOnly allRecords As New List(Of Record)
    Private ReadOnly history As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly pending As New Queue(Of Tuple(Of Record, String, String))
    Private ReadOnly initialized As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly unknownFolders As New HashSet(Of String)
    Private ReadOnly building As New HashSet(Of String)
    Private ReadOnly clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
    Private ReadOnly anyType As Type = GetType(NormeLor.Any)
    Private ReadOnly netobjectField As FieldInfo = GetType(NormeLor.SmaragdObject).GetField("S10Netobject", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
    Private sessionRecord As Record
    Private sessionObject As NormeLor.session

    ''' <summary>
    ''' Starts the host on a root folder with the business assembly (loaded by path, as the host
    ''' does): registers the native entries, reads the classes and makes the session record.
    ''' </summary>
    Public Sub New(rootPath As String, assemblyPath As String, Optional options As HostOptions = Nothing)
        Me.Options = If(options, New HostOptions)
        Me.RootPath = Path.GetFullPath(rootPath).TrimEnd(Path.DirectorySeparatorChar)
        Me.AssemblyPath = Path.GetFullPath(assemblyPath)
        Current = Me
        Natives.Preload()
        Natives.RegisterAll()
        Dim business As [Assembly] = [Assembly].LoadFrom(Me.AssemblyPath)
        Dim scan As New List(Of [Assembly]) From {GetType(NormeLor.Any).Assembly, business}
        For Each n As AssemblyName In business.GetReferencedAssemblies()
            If scan.Any(Function(a) a.GetName().Name = n.Name) Then Continue For
            Try
                Dim beside As String = Path.Combine(Path.GetDirectoryName(Me.AssemblyPath), n.Name & ".dll")
                Dim a As [Assembly] = If(File.Exists(beside), [Assembly].LoadFrom(beside), [Assembly].Load(n))
                If a.GetReferencedAssemblies().Any(Function(x) x.Name = "NormeLor") Then scan.Add(a)
            Catch
            End Try
        Next
        catalog = New Catalog(scan)
        For Each h As KeyValuePair(Of String, String) In Me.Options.History
            Dim l As List(Of String) = Nothing
            If Not history.TryGetValue(h.Key, l) Then l = New List(Of String) : history(h.Key) = l
            l.Add(h.Value)
        Next
        MakeSession()
    End Sub

    Private Sub MakeSession()
        Dim o As HostOptions = Options
        Dim c As HostClass = ClassOf("session")
        sessionRecord = CreateRecord(c, Nothing, 0, True)
        sessionObject = CType(NetObject(sessionRecord), NormeLor.session)
        c.Factory.session = sessionObject
        Directory.CreateDirectory(Path.Combine(RootPath, o.TempPath))
        ' The host writes its own logs to RootPath\logs, where the code reads them (user.vb).
        Directory.CreateDirectory(Path.Combine(RootPath, "logs"))
        Dim values As New Dictionary(Of String, Object) From {
            {"systemid", o.SystemId}, {"sessionid", "1"}, {"user", o.User}, {"password", If(o.Password, "")},
            {"anonymous", o.Anonymous}, {"language", o.Language}, {"saplanguageint", SapLanguage(o.Language)}, {"dateformat", o.DateFormat},
            {"decimalseparator", o.DecimalSeparator}, {"rootpath", RootPath}, {"temppath", o.TempPath},
            {"lockpath", Path.Combine(RootPath, "lock")}, {"clientipaddress", "127.0.0.1"}, {"clienthostname", "localhost"},
            {"clientusername", o.User}, {"clienturl", "http://localhost/"}, {"clientuseragent", "smaragdwork stand-in"},
            {"servername", Environment.MachineName}, {"serverpath", RootPath}, {"logonlanguage", o.Language},
            {"logondecimalseparator", o.DecimalSeparator}, {"logondateformat", o.DateFormat}, {"logonoptions", o.LogonOptions},
            {"sapuserlogon", o.SapUserLogon}, {"remote", False}, {"localapplication", False}}
        For Each kv As KeyValuePair(Of String, Object) In values
            Dim i As Integer = SlotIndex(c, kv.Key)
            sessionRecord.Values(i) = kv.Value
        Next
        sessionRecord.Changed.Clear()
    End Sub

    ''' <summary>
    ''' SAP's one-letter language key of a session language ("de" gives "D", "en" "E"), as the host
    ''' keeps it in the session's saplanguageint; "" for a language SAP has no key for.
    ''' </summary>
    Friend Shared Function SapLanguage(language As String) As String
        Dim l As String = If(language, "").Trim().ToLowerInvariant()
        If l.Length > 2 Then l = l.Substring(0, 2)
        Dim keys As New Dictionary(Of String, String) From {
            {"de", "D"}, {"en", "E"}, {"fr", "F"}, {"es", "S"}, {"it", "I"}, {"nl", "N"}, {"pt", "P"}, {"da", "K"},
            {"sv", "V"}, {"fi", "U"}, {"no", "O"}, {"pl", "L"}, {"cs", "C"}, {"sk", "Q"}, {"hu", "H"}, {"ru", "R"},
            {"tr", "T"}, {"el", "G"}, {"ja", "J"}, {"zh", "1"}, {"ko", "3"}, {"ar", "A"}, {"he", "B"}, {"hr", "6"},
            {"sl", "5"}, {"ro", "4"}, {"bg", "W"}, {"uk", "8"}, {"sr", "0"}, {"th", "2"}, {"et", "9"}, {"lv", "Y"},
            {"lt", "X"}, {"ms", "7"}, {"id", "i"}, {"ca", "c"}, {"is", "b"}, {"af", "a"}}
        Dim k As String = Nothing
        keys.TryGetValue(l, k)
        Return If(k, "")
    End Function

    Public ReadOnly Property Session As NormeLor.session
        Get
            Return sessionObject
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            Return If(Options.Password, "")
        End Get
    End Property

#Region "Classes and records"
    Friend Function ClassOf(name As String) As HostClass
        Dim c As HostClass = Nothing
        If classes.TryGetValue(name, c) Then Return c
        c = New HostClass With {.Name = name, .NetType = catalog.NetType(name)}
        If c.NetType IsNot Nothing Then
            c.Factory = New NormeLor.Factory(c.NetType.Assembly.Location, c.NetType.FullName)
            If c.Factory.initialized Then
                c.Factory.session = sessionObject
                c.FactoryUnk = Marshal.GetIUnknownForObject(c.Factory)
            Else
                c.NetType = Nothing
                c.Factory = Nothing
            End If
        End If
        ' A class with no .NET class: its records are plain records, each with a bare Any, so that
        ' the code gets an object for them (AddNew, ObjectByIndex, ClassRep, Create), never Nothing.
        If c.Factory Is Nothing Then
            c.Factory = New NormeLor.Factory(anyType.Assembly.Location, anyType.FullName)
            c.Factory.session = sessionObject
            c.FactoryUnk = Marshal.GetIUnknownForObject(c.Factory)
        End If
        classes(name) = c
        Return c
    End Function

    ''' <summary>The slot index of a name; a name the class has not had gets the next index.</summary>
    Friend Function SlotIndex(c As HostClass, name As String) As Integer
        Dim i As Integer = c.FindSlot(name)
        If i > 0 Then Return i
        Dim t As String = "", k As String = ""
        catalog.SlotTypeOf(c.Name, name, t, k)
        c.SlotNames.Add(name)
        c.SlotTypes.Add(t)
        c.SlotClasses.Add(k)
        Return c.SlotNames.Count
    End Function

    ''' <summary>
    ''' A new record of a class. It gets its wrapper and business object the way the host makes
    ''' them: a SmaragdObject and OnCreate(record, factory); a plain record's object is a bare Any.
    ''' </summary>
    Friend Function CreateRecord(c As HostClass, parent As Record, slot As Integer, Optional asRep As Boolean = False) As Record
        Dim r As New Record With {.Handle = allRecords.Count + 1, .Cls = c, .Parent = parent, .ParentSlot = slot}
        allRecords.Add(r)
        records.Add(r)
        If asRep Then c.Rep = r
        If c.Factory IsNot Nothing Then
            Dim so As New NormeLor.SmaragdObject()
            r.Wrapper = so
            r.Unk = Marshal.GetIUnknownForObject(so)
            so.OnCreate(New IntPtr(r.Handle), c.FactoryUnk)
        End If
        Return r
    End Function

    Friend Function RecordOf(handle As Integer) As Record
        If handle < 1 OrElse handle > allRecords.Count Then Throw New ArgumentException("no record with handle " & handle)
        Return allRecords(handle - 1)
    End Function

    Friend Function NetObject(r As Record) As Object
        If r.Wrapper Is Nothing Then Return Nothing
        Return netobjectField.GetValue(r.Wrapper)
    End Function

    Friend Function RecordOfObject(o As Object) As Record
        If TypeOf o Is NormeLor.SmaragdObject Then Return allRecords.FirstOrDefault(Function(r) r.Wrapper Is o)
        Return allRecords.FirstOrDefault(Function(r) r.Wrapper IsNot Nothing AndAlso NetObject(r) Is o)
    End Function

    Friend ReadOnly Property RecordCount As Integer
        Get
            Return records.Count
        End Get
    End Property

    Friend ReadOnly Property ServerId As String
        Get
            Return Options.SystemId
        End Get
    End Property

    Friend Function Runtime() As Double
        Return clock.Elapsed.TotalSeconds
    End Function

    ''' <summary>The application's one object of a class, made on first use.</summary>
    Friend Function ClassRep(c As HostClass) As Record
        If c.Rep Is Nothing Then CreateRecord(c, Nothing, 0, True)
        Return c.Rep
    End Function

    ''' <summary>The object of the start screen's class, once the session has a start screen.</summary>
    Friend Function MainApplication() As Record
        Dim s As String = sessionObject.Startscreen
        Dim dot As Integer = s.IndexOf("."c)
        If dot < 1 Then Return Nothing
        Return ClassRep(ClassOf(s.Substring(0, dot)))
    End Function

    Public Function ClassRep(classname As String) As Object
        Return NetObject(ClassRep(ClassOf(classname)))
    End Function
#End Region

#Region "Slot values"
    Private Function Raw(r As Record, index As Integer) As Object
        Dim v As Object = Nothing
        r.Values.TryGetValue(index, v)
        Return v
    End Function

    Friend Function SlotTypeOf(r As Record, index As Integer) As String
        Dim t As String = r.Cls.SlotType(index)
        If t = "" Then
            Dim v As Object = Raw(r, index)
            If TypeOf v Is HostFolder Then Return "Folder"
            If TypeOf v Is Record Then Return "Object"
            If v IsNot Nothing Then Return TypeName(v)
            Return "String"
        End If
        Return t
    End Function

    ''' <summary>A slot whose type no class tells takes the type it is first used with.</summary>
    Private Sub Settle(r As Record, index As Integer, type As String)
        If index >= 1 AndAlso index <= r.Cls.SlotTypes.Count AndAlso r.Cls.SlotTypes(index - 1) = "" Then r.Cls.SlotTypes(index - 1) = type
    End Sub

    Private Shared Function TypeName(v As Object) As String
        Select Case Type.GetTypeCode(v.GetType())
            Case TypeCode.Int32, TypeCode.Int16, TypeCode.Int64 : Return "Integer"
            Case TypeCode.Decimal : Return "Decimal"
            Case TypeCode.Double : Return "Double"
            Case TypeCode.DateTime : Return "Date"
            Case TypeCode.Boolean : Return "Boolean"
        End Select
        Return "String"
    End Function

    Friend Function GetString(r As Record, index As Integer) As String
        Settle(r, index, "String")
        Dim v As Object = Raw(r, index)
        If v Is Nothing Then Return ""
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(NetDateFormat(), CultureInfo.InvariantCulture)
        If TypeOf v Is Record OrElse TypeOf v Is HostFolder Then Return ""
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Friend Function GetInteger(r As Record, index As Integer) As Integer
        Settle(r, index, "Integer")
        Dim v As Object = Raw(r, index)
        Try
            If TypeOf v Is String Then Return CInt(Val(v))
            If v Is Nothing OrElse TypeOf v Is DateTime OrElse TypeOf v Is Record OrElse TypeOf v Is HostFolder Then Return 0
            Return Convert.ToInt32(v)
        Catch
            Return 0
        End Try
    End Function

    Friend Function GetDecimal(r As Record, index As Integer) As Decimal
        Settle(r, index, "Decimal")
        Dim v As Object = Raw(r, index)
        Try
            If TypeOf v Is String Then Return CDec(Val(v))
            If v Is Nothing OrElse TypeOf v Is DateTime OrElse TypeOf v Is Record OrElse TypeOf v Is HostFolder Then Return 0D
            Return Convert.ToDecimal(v)
        Catch
            Return 0D
        End Try
    End Function

    Friend Function GetDouble(r As Record, index As Integer) As Double
        Settle(r, index, "Double")
        Dim v As Object = Raw(r, index)
        Try
            If TypeOf v Is String Then Return Val(v)
            If v Is Nothing OrElse TypeOf v Is DateTime OrElse TypeOf v Is Record OrElse TypeOf v Is HostFolder Then Return 0
            Return Convert.ToDouble(v)
        Catch
            Return 0
        End Try
    End Function

    Friend Function GetDate(r As Record, index As Integer) As DateTime
        Settle(r, index, "Date")
        Dim v As Object = Raw(r, index)
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is String Then
            Dim d As DateTime
            If ParseDate(CStr(v), d) Then Return d
        End If
        Return DateTime.FromOADate(0)
    End Function

    Friend Function GetBoolean(r As Record, index As Integer) As Boolean
        Settle(r, index, "Boolean")
        Dim v As Object = Raw(r, index)
        If v Is Nothing Then Return False
        If TypeOf v Is Boolean Then Return CBool(v)
        If TypeOf v Is String Then Return ParseBoolean(CStr(v))
        If TypeOf v Is Record OrElse TypeOf v Is HostFolder OrElse TypeOf v Is DateTime Then Return False
        Return Convert.ToDouble(v) <> 0
    End Function

    ''' <summary>
    ''' The record in an Object slot. An Object slot always holds an object: one that holds nothing
    ''' (not set yet, or set null or cleared) gets a new, empty record of the slot's class (a plain
    ''' record where the class is not known), as the host makes the objects a record contains.
    ''' </summary>
    Friend Function GetObject(r As Record, index As Integer) As Record
        Settle(r, index, "Object")
        Dim v As Object = Raw(r, index)
        If TypeOf v Is Record Then Return CType(v, Record)
        If v Is Nothing Then
            Dim o As Record = CreateRecord(ClassOf(r.Cls.SlotClass(index)), r, index)
            r.Values(index) = o
            Return o
        End If
        Return Nothing
    End Function

    ''' <summary>The folder in a Folder slot, with its NormeLor Folder made on first use.</summary>
    Friend Function GetFolder(r As Record, index As Integer) As HostFolder
        Settle(r, index, "Folder")
        Dim v As Object = Raw(r, index)
        If TypeOf v Is HostFolder Then Return CType(v, HostFolder)
        If SlotTypeOf(r, index) <> "Folder" Then Return Nothing
        Dim f As New HostFolder With {.Owner = r, .Attrno = index, .ItemClass = r.Cls.SlotClass(index)}
        f.Wrapper = New NormeLor.Folder()
        f.Wrapper.OnCreate(New IntPtr(r.Handle), index)
        f.Unk = Marshal.GetIUnknownForObject(f.Wrapper)
        r.Values(index) = f
        Return f
    End Function

    Friend Sub SetValue(r As Record, index As Integer, value As Object, type As String)
        If index < 1 Then Return
        Settle(r, index, type)
        r.Values(index) = value
        r.Changed.Add(index)
        ' A new session language takes its SAP language key along.
        If r Is sessionRecord AndAlso r.Cls.SlotName(index).ToLowerInvariant() = "language" Then SetValue(r, SlotIndex(r.Cls, "saplanguageint"), SapLanguage(Convert.ToString(value)), "String")
    End Sub

    Friend Function IsNull(r As Record, index As Integer) As Boolean
        Dim v As Object = Raw(r, index)
        If TypeOf v Is HostFolder Then Return CType(v, HostFolder).IsNull
        Return v Is Nothing
    End Function

    Friend Sub SetNull(r As Record, index As Integer)
        Dim v As Object = Raw(r, index)
        If TypeOf v Is HostFolder Then
            CType(v, HostFolder).Items.Clear()
            Touch(CType(v, HostFolder))
            CType(v, HostFolder).IsNull = True
            Return
        End If
        If index < 1 Then Return
        r.Values(index) = Nothing
        r.Changed.Add(index)
    End Sub

    ''' <summary>
    ''' A slot with a build_&lt;slot&gt; method is computed: when code reads it while it is null
    ''' (never set, or set null to have it built again), the host runs that method first.
    ''' </summary>
    Friend Sub BeforeRead(r As Record, index As Integer)
        If r.Wrapper Is Nothing OrElse index < 1 OrElse Not IsNull(r, index) Then Return
        Dim m As String = "build_" & r.Cls.SlotName(index)
        If Not HasMethod(r.Cls, m) Then Return
        If CallOnce(r, m, r.Handle & ":" & index) AndAlso TypeOf Raw(r, index) Is HostFolder Then CType(Raw(r, index), HostFolder).IsNull = False
    End Sub

    ''' <summary>Runs a method by name unless it runs under the same key already (it reached itself again): False then.</summary>
    Private Function CallOnce(r As Record, m As String, key As String) As Boolean
        If Not building.Add(key) Then Return False
        Try
            Trace(r.Path() & "." & m)
            r.Wrapper.CallByName(m, -1)
            Return True
        Finally
            building.Remove(key)
        End Try
    End Function

    ''' <summary>
    ''' A database read or update of a record whose class has a DatabaseRead_/DatabaseUpdate_&lt;class&gt;
    ''' method runs that method; the answer is the in-sync state the method reports (SetInSync).
    ''' Without one, and for the record's own call inside its method, there is no database: False.
    ''' </summary>
    Friend Function DatabaseCall(r As Record, prefix As String, what As String) As Boolean
        Dim m As String = prefix & r.Cls.Name
        r.InSync = False
        If HasMethod(r.Cls, m) AndAlso CallOnce(r, m, r.Handle & ":" & m) Then Return r.InSync
        Trace(what & " (no connection)")
        Return False
    End Function

    ''' <summary>After input into a slot, the host runs its validate_&lt;slot&gt; method.</summary>
    Friend Sub AfterInput(r As Record, index As Integer)
        Dim m As String = "validate_" & r.Cls.SlotName(index)
        If r.Wrapper Is Nothing OrElse Not HasMethod(r.Cls, m) Then Return
        Trace(r.Path() & "." & m)
        r.Wrapper.CallByName(m, -1)
    End Sub

    ''' <summary>The methods the host can call by name: public parameterless Subs.</summary>
    Private Function HasMethod(c As HostClass, name As String) As Boolean
        If c.NetType Is Nothing Then Return False
        If c.Methods Is Nothing Then
            c.Methods = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each mi As MethodInfo In c.NetType.GetMethods(BindingFlags.Instance Or BindingFlags.Public)
                If mi.ReturnType Is GetType(Void) AndAlso mi.GetParameters().Length = 0 AndAlso Not mi.IsSpecialName Then c.Methods.Add(mi.Name)
            Next
        End If
        Return c.Methods.Contains(name)
    End Function

    ''' <summary>Input as a user types it, converted by the slot's type with the session's formats.</summary>
    Friend Sub SetInput(r As Record, index As Integer, text As String)
        If index < 1 Then Return
        text = If(text, "")
        Dim t As String = SlotTypeOf(r, index)
        Dim v As Object = text
        Select Case t
            Case "Integer"
                v = If(text.Trim() = "", Nothing, CObj(CInt(Number(text))))
            Case "Decimal"
                v = If(text.Trim() = "", Nothing, CObj(CDec(Number(text))))
            Case "Double"
                v = If(text.Trim() = "", Nothing, CObj(CDbl(Number(text))))
            Case "Date"
                Dim d As DateTime
                v = If(ParseDate(text, d), CObj(d), Nothing)
            Case "Boolean"
                v = ParseBoolean(text)
            Case "Object", "Folder"
                Return
        End Select
        SetValue(r, index, v, t)
    End Sub

    Private Function Number(text As String) As Decimal
        Dim s As String = text.Trim()
        If Options.DecimalSeparator = "," Then s = s.Replace(".", "").Replace(",", ".")
        Dim d As Decimal
        Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d)
        Return d
    End Function

    Private Function ParseDate(text As String, ByRef d As DateTime) As Boolean
        If DateTime.TryParseExact(text.Trim(), NetDateFormat(), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
        Return DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, d)
    End Function

    ''' <summary>The session's date format in .NET notation: "d.m.y" gives "dd.MM.yyyy".</summary>
    Private Function NetDateFormat() As String
        Return Options.DateFormat.Replace("d", "dd").Replace("y", "yyyy").Replace("m", "MM")
    End Function

    Private Shared Function ParseBoolean(text As String) As Boolean
        Select Case text.Trim().ToLowerInvariant()
            Case "1", "true", "x", "yes", "on", "ja", "wahr" : Return True
        End Select
        Return False
    End Function

    Friend Sub ClearRecord(r As Record)
        For Each i As Integer In r.Values.Keys.ToList()
            SetNull(r, i)
        Next
    End Sub

    ''' <summary>Copies the slots of one record to another of the same slot names.</summary>
    Friend Function CopyRecord(source As Record, target As Record, deep As Boolean) As Integer
        Dim n As Integer = 0
        For Each kv As KeyValuePair(Of Integer, Object) In source.Values.ToList()
            Dim i As Integer = SlotIndex(target.Cls, source.Cls.SlotName(kv.Key))
            Dim v As Object = kv.Value
            If TypeOf v Is HostFolder Then
                Dim f As HostFolder = GetFolder(target, i)
                If f Is Nothing Then Continue For
                f.Items.Clear()
                For Each item As Record In CType(v, HostFolder).Items
                    If deep Then
                        Dim c As Record = NewItem(f, f.Items.Count, item.Cls)
                        CopyRecord(item, c, True)
                    Else
                        f.Items.Add(item)
                    End If
                Next
                Touch(f)
            ElseIf TypeOf v Is Record AndAlso deep Then
                Dim o As Record = TryCast(Raw(target, i), Record)
                If o Is Nothing Then o = CreateRecord(CType(v, Record).Cls, target, i) : target.Values(i) = o
                CopyRecord(CType(v, Record), o, True)
            Else
                SetValue(target, i, v, SlotTypeOf(source, kv.Key))
            End If
            n += 1
        Next
        Return n
    End Function

    ''' <summary>The number of slots whose values differ between two records.</summary>
    Friend Function Delta(a As Record, b As Record) As Integer
        Dim n As Integer = 0
        For Each i As Integer In a.Values.Keys
            Dim j As Integer = b.Cls.FindSlot(a.Cls.SlotName(i))
            Dim x As Object = a.Values(i), y As Object = If(j > 0, Raw(b, j), Nothing)
            If TypeOf x Is HostFolder OrElse TypeOf x Is Record Then Continue For
            If Not Object.Equals(x, y) Then n += 1
        Next
        Return n
    End Function

    Friend Function FromHistory(r As Record, index As Integer, n As Integer) As String
        Dim l As List(Of String) = Nothing
        If Not history.TryGetValue(r.Cls.Name & "." & r.Cls.SlotName(index), l) Then Return Nothing
        If n < 0 OrElse n >= l.Count Then Return Nothing
        Return l(n)
    End Function

    Friend Sub ToHistory(r As Record, index As Integer)
        Dim key As String = r.Cls.Name & "." & r.Cls.SlotName(index)
        Dim s As String = GetString(r, index)
        If s = "" Then Return
        Dim l As List(Of String) = Nothing
        If Not history.TryGetValue(key, l) Then l = New List(Of String) : history(key) = l
        l.Remove(s)
        l.Insert(0, s)
    End Sub
#End Region

#Region "Folders"
    Friend Sub Touch(f As HostFolder)
        f.Owner.Changed.Add(f.Attrno)
        f.IsNull = False
    End Sub

    ''' <summary>A new item at a position: a record of the folder's item class.</summary>
    Friend Function NewItem(f As HostFolder, position As Integer, Optional c As HostClass = Nothing) As Record
        If c Is Nothing Then
            If f.ItemClass = "" Then
                Dim key As String = f.Owner.Cls.Name & "." & f.Owner.Cls.SlotName(f.Attrno)
                If unknownFolders.Add(key) Then Trace("folder " & key & ": item class not known, items are plain records")
                c = ClassOf("")
            Else
                c = ClassOf(f.ItemClass)
            End If
        End If
        Dim r As Record = CreateRecord(c, f.Owner, f.Attrno)
        r.InFolder = True
        f.Items.Insert(position, r)
        Touch(f)
        Return r
    End Function

    Friend Sub PutItem(f As HostFolder, position As Integer, r As Record)
        Adopt(r, f.Owner, f.Attrno, True)
        f.Items.Insert(position, r)
        Touch(f)
    End Sub

    ''' <summary>
    ''' A record that no record holds yet (made with New, or by S10create) belongs from now on to
    ''' the record whose slot or folder it is put into; a class's own object never does.
    ''' </summary>
    Friend Sub Adopt(r As Record, owner As Record, slot As Integer, inFolder As Boolean)
        If r.Parent IsNot Nothing OrElse r.Cls.Rep Is r Then Return
        Dim a As Record = owner
        While a IsNot Nothing
            If a Is r Then Return
            a = a.Parent
        End While
        r.Parent = owner
        r.ParentSlot = slot
        r.InFolder = inFolder
    End Sub

    ''' <summary>Sorts by slot names separated by commas; a trailing "-" sorts that name descending.</summary>
    Friend Sub SortFolder(f As HostFolder, options As String)
        If String.IsNullOrWhiteSpace(options) OrElse f.Items.Count < 2 Then Return
        Dim keys As New List(Of Tuple(Of String, Boolean))
        For Each k As String In options.Split(","c)
            Dim name As String = k.Trim()
            If name = "" Then Continue For
            Dim desc As Boolean = name.EndsWith("-")
            keys.Add(Tuple.Create(name.TrimEnd("-"c, "+"c).Trim(), desc))
        Next
        Dim sorted As List(Of Record) = f.Items.Select(Function(r, i) Tuple.Create(r, i)).ToList().
            OrderBy(Function(x) x, Comparer(Of Tuple(Of Record, Integer)).Create(
                Function(a, b)
                    For Each k As Tuple(Of String, Boolean) In keys
                        Dim c As Integer = CompareSlot(a.Item1, b.Item1, k.Item1)
                        If c <> 0 Then Return If(k.Item2, -c, c)
                    Next
                    Return a.Item2.CompareTo(b.Item2)
                End Function)).Select(Function(x) x.Item1).ToList()
        f.Items.Clear()
        f.Items.AddRange(sorted)
        Touch(f)
    End Sub

    Private Function CompareSlot(a As Record, b As Record, name As String) As Integer
        Dim x As Object = Raw(a, a.Cls.FindSlot(name)), y As Object = Raw(b, b.Cls.FindSlot(name))
        If x Is Nothing AndAlso y Is Nothing Then Return 0
        If x Is Nothing Then Return -1
        If y Is Nothing Then Return 1
        If TypeOf x Is String OrElse TypeOf y Is String Then Return String.Compare(Convert.ToString(x, CultureInfo.InvariantCulture), Convert.ToString(y, CultureInfo.InvariantCulture), StringComparison.OrdinalIgnoreCase)
        If TypeOf x Is IComparable AndAlso x.GetType() Is y.GetType() Then Return CType(x, IComparable).CompareTo(y)
        Return 0
    End Function
#End Region

#Region "Screens, messages"
    ''' <summary>
    ''' A screen to show once the running method returns: "class.screen" on that class's object, a
    ''' bare name on the record that asked for it.
    ''' </summary>
    Friend Function QueueScreen(r As Record, name As String, tabid As String, kind As String) As Record
        If String.IsNullOrEmpty(name) Then Return Nothing
        Dim target As Record = r
        Dim screen As String = name
        Dim dot As Integer = name.IndexOf("."c)
        If dot > 0 Then
            target = ClassRep(ClassOf(name.Substring(0, dot)))
            screen = name.Substring(dot + 1)
        End If
        pending.Enqueue(Tuple.Create(target, screen, kind))
        Return target
    End Function

    ''' <summary>Shows the screens asked for: first open runs on_init_, every entry on_enter_.</summary>
    Private Sub ShowPending()
        Dim n As Integer = 0
        While pending.Count > 0 AndAlso n < 25
            n += 1
            Dim p As Tuple(Of Record, String, String) = pending.Dequeue()
            Dim r As Record = p.Item1
            Dim name As String = r.Cls.Name & "." & p.Item2
            Screens.Add(name)
            Say("== " & p.Item3 & " " & name)
            sessionRecord.Values(SlotIndex(sessionRecord.Cls, "screenid")) = p.Item2
            If initialized.Add(r.Handle & ":" & p.Item2) Then Invoke(r, "on_init_" & p.Item2, False)
            Invoke(r, "on_enter_" & p.Item2, False)
        End While
    End Sub

    Friend Sub Say(text As String)
        If Options.Out IsNot Nothing Then Options.Out.WriteLine(text)
    End Sub

    ''' <summary>A host event a job caused but no screen shows (database and ERP calls, ...).</summary>
    Friend Sub Trace(text As String)
        Events.Add(text)
        If Options.Verbose Then Say("   (" & text & ")")
    End Sub

    ''' <summary>A host event that the screen shows (windows, popups, waiting info, logoff).</summary>
    Friend Sub Show(text As String)
        Events.Add(text)
        Say(text)
    End Sub

    Friend Sub AddMessage(kind As String, text As String, explanation As String)
        Dim m As New HostMessage With {.Kind = kind, .Text = If(text, ""), .Explanation = If(explanation, "")}
        Messages.Add(m)
        Say(m.ToString())
    End Sub

    ''' <summary>In verbose mode, the rows of a folder sent to the ERP: one line each, the first ten.</summary>
    Friend Sub TraceRows(r As Record, attrno As Integer)
        If Not Options.Verbose Then Return
        Dim f As HostFolder = TryCast(Raw(r, attrno), HostFolder)
        Dim n As Integer = If(f Is Nothing, 0, f.Items.Count)
        If n = 0 Then Say("     | (no input rows)")
        For k As Integer = 0 To Math.Min(n, 10) - 1
            TraceRow(f.Items(k))
        Next
        If n > 10 Then Say("     | ... " & n & " rows")
    End Sub

    ''' <summary>In verbose mode, the slots of a record that hold a value: a row sent, a table read's key.</summary>
    Friend Sub TraceRow(item As Record)
        If Options.Verbose Then Say("     | " & String.Join(" ", item.Values.Where(Function(kv) kv.Value IsNot Nothing).OrderBy(Function(kv) kv.Key).Select(Function(kv) item.Cls.SlotName(kv.Key) & "=" & Show(kv.Value))))
    End Sub

    ''' <summary>
    ''' Where the host keeps a file uploaded through a field: it saves the upload in its temp folder
    ''' and answers that path relative to the root, as the code joins it (RootPath\name) and links it.
    ''' </summary>
    Friend Function UploadedFile(name As String) As String
        Dim source As String = Nothing
        If name Is Nothing OrElse Not Options.Uploads.TryGetValue(name, source) Then Return ""
        Dim relative As String = Path.Combine(Options.TempPath, Path.GetFileName(source))
        File.Copy(source, Path.Combine(RootPath, relative), True)
        Return relative.Replace("/"c, "\"c)
    End Function

    ''' <summary>The host's message texts are not in the repository: the id and its parameters.</summary>
    Friend Function MessageText(msgid As String, pars As List(Of String)) As String
        If pars.Count = 0 Then Return If(msgid, "")
        ' With no message id the host shows the text it was given.
        If msgid = "" Then Return String.Join(" ", pars)
        Return msgid & "(" & String.Join(", ", pars) & ")"
    End Function
#End Region

#Region "Calls"
    ''' <summary>
    ''' Calls a parameterless method by name, "class.method" on the class's object or
    ''' "path.method" on an object at a path such as "main.tree[0]", as the host does:
    ''' SmaragdObject.CallByName. Then shows the screens the method asked for. Returns False when
    ''' the method ended with an error message (or the class has no such method).
    ''' </summary>
    Public Function [Call](classAndMethod As String, Optional actionParameter As String = "") As Boolean
        Dim dot As Integer = classAndMethod.LastIndexOf("."c)
        If dot < 1 Then Throw New ArgumentException("class.method expected: " & classAndMethod)
        Dim r As Record = Resolve(classAndMethod.Substring(0, dot).Split("."c), 0)
        Dim method As String = classAndMethod.Substring(dot + 1)
        If method.StartsWith("on_init_", StringComparison.OrdinalIgnoreCase) Then initialized.Add(r.Handle & ":" & method.Substring(8))
        Me.ActionParameter = If(actionParameter, "")
        Dim ok As Boolean = Invoke(r, method, True)
        Me.ActionParameter = ""
        ShowPending()
        Return ok
    End Function

    Private Function Invoke(r As Record, method As String, always As Boolean) As Boolean
        If r.Cls.NetType Is Nothing Then
            If always Then Say("-- " & r.Path() & "." & method & ": class has no .NET class")
            Return False
        End If
        If Not HasMethod(r.Cls, method) AndAlso Not always Then Return True
        Say("-- " & r.Path() & "." & method)
        Dim errors As Integer = Messages.Where(Function(m) m.Kind = "error").Count()
        Dim netno As Integer = r.Wrapper.CallByName(method, -1)
        If netno = 0 Then
            Say("   (no such method)")
            Return False
        End If
        Return Messages.Where(Function(m) m.Kind = "error").Count() = errors
    End Function

    ''' <summary>
    ''' Shows the session's start screen, as the host does after logon, unless a screen is shown
    ''' already.
    ''' </summary>
    Public Function ShowStartScreen() As Boolean
        If Screens.Count > 0 Then Return False
        Dim s As String = sessionObject.Startscreen
        If s = "" Then Return False
        QueueScreen(sessionRecord, s, "", "screen")
        ShowPending()
        Return True
    End Function

    ''' <summary>Types a value into a slot: "class.slot", "class.object.slot", "class.folder[0].slot".</summary>
    Public Sub Input(classAndSlot As String, value As String)
        Dim r As Record = Nothing, i As Integer
        Locate(classAndSlot, r, i)
        SetInput(r, i, value)
        AfterInput(r, i)
        ShowPending()
    End Sub

    ''' <summary>The value of a slot: "class.slot", "class.object.slot", "class.folder[0].slot".</summary>
    Public Function Slot(classAndSlot As String) As Object
        Dim r As Record = Nothing, i As Integer
        Locate(classAndSlot, r, i)
        Dim v As Object = Raw(r, i)
        If TypeOf v Is Record Then Return NetObject(CType(v, Record))
        If TypeOf v Is HostFolder Then Return CType(v, HostFolder).Wrapper
        Return v
    End Function

    ''' <summary>Sets a slot of a class's object as the host's own write (not user input).</summary>
    Public Sub SetSlot(classAndSlot As String, value As Object)
        Dim r As Record = Nothing, i As Integer
        Locate(classAndSlot, r, i)
        SetValue(r, i, value, SlotTypeOf(r, i))
    End Sub

    Private Sub Locate(path As String, ByRef r As Record, ByRef i As Integer)
        Dim parts() As String = path.Split("."c)
        r = Resolve(parts, 1)
        i = SlotIndex(r.Cls, parts(parts.Length - 1))
    End Sub

    ''' <summary>
    ''' The object at a path: "class" (the class's object), then slots of objects and items of
    ''' folders, e.g. "main.tree[0]"; the last <paramref name="skip"/> parts are left out.
    ''' </summary>
    Private Function Resolve(parts() As String, skip As Integer) As Record
        Dim r As Record = Nothing
        For k As Integer = 0 To parts.Length - 1 - skip
            Dim name As String = parts(k), item As Integer = -1
            Dim b As Integer = name.IndexOf("["c)
            If b > 0 AndAlso name.EndsWith("]") Then
                item = Integer.Parse(name.Substring(b + 1, name.Length - b - 2))
                name = name.Substring(0, b)
            End If
            If k = 0 Then
                r = ClassRep(ClassOf(name))
            ElseIf item < 0 Then
                r = GetObject(r, SlotIndex(r.Cls, name))
            Else
                Dim f As HostFolder = GetFolder(r, SlotIndex(r.Cls, name))
                r = If(f IsNot Nothing AndAlso item < f.Items.Count, f.Items(item), Nothing)
            End If
            If r Is Nothing Then Throw New ArgumentException("no object at " & String.Join(".", parts))
        Next
        Return r
    End Function

    ''' <summary>
    ''' Runs commands in order: "class.method" calls (with an action parameter:
    ''' "class.method(parameter)") and "class.slot=value" inputs. A logon method that ends with an
    ''' error message refuses the logon: the rest is not run.
    ''' </summary>
    Public Function Run(commands As IEnumerable(Of String)) As Boolean
        For Each c As String In commands
            Dim eq As Integer = c.IndexOf("="c), par As Integer = c.IndexOf("("c)
            If eq > 0 AndAlso (par < 0 OrElse eq < par) Then
                Input(c.Substring(0, eq), c.Substring(eq + 1))
                Continue For
            End If
            Dim parameter As String = ""
            If par > 0 AndAlso c.EndsWith(")") Then
                parameter = c.Substring(par + 1, c.Length - par - 2)
                c = c.Substring(0, par)
            End If
            Dim ok As Boolean = [Call](c, parameter)
            If Not ok AndAlso IsLogon(c) Then
                Say("== logon refused")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>Whether a command calls a logon method (on_logon, logon): the host's logon step.</summary>
    Public Shared Function IsLogon(command As String) As Boolean
        Dim c As String = command.Split("("c)(0)
        If c.Contains("=") Then Return False
        Dim method As String = c.Substring(c.LastIndexOf("."c) + 1).ToLowerInvariant()
        Return method = "on_logon" OrElse method = "logon"
    End Function

    ''' <summary>Prints the slots the run changed, record by record.</summary>
    Public Sub PrintChanges(w As TextWriter)
        w.WriteLine("== slots changed by the run")
        For Each r As Record In records
            If r.Changed.Count = 0 Then Continue For
            w.WriteLine(r.Path() & " (" & If(r.Cls.Name = "", "plain record", r.Cls.Name) & ")")
            For Each i As Integer In r.Changed
                w.WriteLine("  " & r.Cls.SlotName(i) & " = " & Show(Raw(r, i)))
            Next
        Next
    End Sub

    Private Function Show(v As Object) As String
        If v Is Nothing Then Return "(null)"
        If TypeOf v Is Record Then Return "-> " & CType(v, Record).Path()
        If TypeOf v Is HostFolder Then
            Dim f As HostFolder = CType(v, HostFolder)
            Return "folder, " & f.Items.Count & If(f.Items.Count = 1, " item", " items") & If(f.ItemClass <> "", " of " & f.ItemClass, "")
        End If
        If TypeOf v Is String Then
            Dim s As String = CStr(v).Replace(vbCr, "\r").Replace(vbLf, "\n")
            If s.Length > 300 Then s = s.Substring(0, 300) & "... (" & CStr(v).Length & " chars)"
            Return """" & s & """"
        End If
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function
#End Region

End Class
