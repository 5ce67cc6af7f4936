' Stand-in for the entry points of the host program smaragdwork.exe (native, not in this
' repository) that the project binds with Declare ... Lib "smaragdwork.exe". Each one is a
' function here with the Declare's exact signature, registered with the native shim
' (shim/smaragdwork.c) through a delegate of that signature. The host's database and the ERP
' cannot be had: a database read or update goes to the class's own handler where it has one, the
' other entries answer as a host with no connection does.
Imports System.Globalization
Imports System.Runtime.InteropServices

''' <summary>
''' Binds each host entry name to a managed function through a typed delegate, and hands those
''' functions to the native shim as function pointers. Build fills the name-to-delegate table
''' through Reg, and Table builds it lazily on first use. RegisterAll passes every entry to the shim
''' once per process and reports names the shim rejects; Unregistered walks the shim's own entry
''' list until a null name and returns the names with no delegate. Preload has to run before
''' RegisterAll is compiled. Most entries turn a handle into a record of Host.Current, read or write
''' its slots, hand strings back as BSTRs, and on an exception log it through Fault and return 0,
''' False or a null pointer.
''' </summary>
Friend Module Natives

#Region "Delegates, one per signature: p IntPtr, i Integer, b Boolean, d Double, m Decimal, r ByRef Integer"
    Delegate Function D__b() As Boolean
    Delegate Function D__d() As Double
    Delegate Function D_p_b(a As IntPtr) As Boolean
    Delegate Function D_p_p(a As IntPtr) As IntPtr
    Delegate Function D_p_i(a As IntPtr) As Integer
    Delegate Function D_pb_b(a As IntPtr, b As Boolean) As Boolean
    Delegate Function D_pb_p(a As IntPtr, b As Boolean) As IntPtr
    Delegate Function D_pbb_b(a As IntPtr, b As Boolean, c As Boolean) As Boolean
    Delegate Function D_pbbp_b(a As IntPtr, b As Boolean, c As Boolean, d As IntPtr) As Boolean
    Delegate Function D_pp_b(a As IntPtr, b As IntPtr) As Boolean
    Delegate Function D_pp_p(a As IntPtr, b As IntPtr) As IntPtr
    Delegate Function D_pp_i(a As IntPtr, b As IntPtr) As Integer
    Delegate Function D_ppbp_b(a As IntPtr, b As IntPtr, c As Boolean, d As IntPtr) As Boolean
    Delegate Function D_ppbpppppp_p(a As IntPtr, b As IntPtr, c As Boolean, d As IntPtr, e As IntPtr, f As IntPtr, g As IntPtr, h As IntPtr, i As IntPtr) As IntPtr
    Delegate Function D_ppp_b(a As IntPtr, b As IntPtr, c As IntPtr) As Boolean
    Delegate Function D_ppp_p(a As IntPtr, b As IntPtr, c As IntPtr) As IntPtr
    Delegate Function D_pppp_b(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr) As Boolean
    Delegate Function D_pppp_p(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr) As IntPtr
    Delegate Function D_pppppp_p(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr, e As IntPtr, f As IntPtr) As IntPtr
    Delegate Function D_p10_b(a As IntPtr, m As IntPtr, p1 As IntPtr, p2 As IntPtr, p3 As IntPtr, p4 As IntPtr, p5 As IntPtr, p6 As IntPtr, p7 As IntPtr, p8 As IntPtr, p9 As IntPtr) As Boolean
    Delegate Function D_p10_p(a As IntPtr, m As IntPtr, p1 As IntPtr, p2 As IntPtr, p3 As IntPtr, p4 As IntPtr, p5 As IntPtr, p6 As IntPtr, p7 As IntPtr, p8 As IntPtr, p9 As IntPtr) As IntPtr
    Delegate Function D_ppppipibp_b(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr, e As Integer, f As IntPtr, g As Integer, h As Boolean, i As IntPtr) As Boolean
    Delegate Function D_ppppiiib_b(a As IntPtr, b As IntPtr, c As IntPtr, d As IntPtr, e As Integer, f As Integer, g As Integer, h As Boolean) As Boolean
    Delegate Function D_pppi_i(a As IntPtr, b As IntPtr, c As IntPtr, d As Integer) As Integer
    Delegate Function D_ppi_b(a As IntPtr, b As IntPtr, c As Integer) As Boolean
    Delegate Function D_pi_b(a As IntPtr, b As Integer) As Boolean
    Delegate Function D_pi_m(a As IntPtr, b As Integer) As Decimal
    Delegate Function D_pi_d(a As IntPtr, b As Integer) As Double
    Delegate Function D_pi_p(a As IntPtr, b As Integer) As IntPtr
    Delegate Function D_pi_i(a As IntPtr, b As Integer) As Integer
    Delegate Function D_pib_i(a As IntPtr, b As Integer, c As Boolean) As Integer
    Delegate Function D_pirr_i(a As IntPtr, b As Integer, ByRef c As Integer, ByRef d As Integer) As Integer
    Delegate Function D_pim_i(a As IntPtr, b As Integer, c As Decimal) As Integer
    Delegate Function D_pid_i(a As IntPtr, b As Integer, c As Double) As Integer
    Delegate Function D_pip_i(a As IntPtr, b As Integer, c As IntPtr) As Integer
    Delegate Function D_pipi_i(a As IntPtr, b As Integer, c As IntPtr, d As Integer) As Integer
    Delegate Function D_pipibp_i(a As IntPtr, b As Integer, c As IntPtr, d As Integer, e As Boolean, f As IntPtr) As Integer
    Delegate Function D_pii_b(a As IntPtr, b As Integer, c As Integer) As Boolean
    Delegate Function D_pii_p(a As IntPtr, b As Integer, c As Integer) As IntPtr
    Delegate Function D_pii_i(a As IntPtr, b As Integer, c As Integer) As Integer
    Delegate Function D_piip_i(a As IntPtr, b As Integer, c As Integer, d As IntPtr) As Integer
    Delegate Function D_i_p(a As Integer) As IntPtr
    Delegate Function D_ii_p(a As Integer, b As Integer) As IntPtr
    Delegate Function D_bbpp_b(a As Boolean, b As Boolean, c As IntPtr, d As IntPtr) As Boolean
#End Region

    <DllImport("smaragdwork.exe", CharSet:=CharSet.Ansi)>
    Private Function smaragdwork_register(name As String, fn As IntPtr) As Integer
    End Function
    <DllImport("smaragdwork.exe")>
    Private Function smaragdwork_entryname(i As Integer) As IntPtr
    End Function

    ''' <summary>The delegates handed to the shim; they must stay alive as long as the process.</summary>
    Private ReadOnly keep As New Dictionary(Of String, [Delegate])

    Private Sub Reg(name As String, d As [Delegate])
        keep(name) = d
    End Sub

    ''' <summary>The entries the stand-in provides, by name, with their delegates.</summary>
    Friend Function Table() As Dictionary(Of String, [Delegate])
        If keep.Count = 0 Then Build()
        Return keep
    End Function

    ''' <summary>Entries of the shim that the stand-in does not provide.</summary>
    Friend Function Unregistered() As List(Of String)
        Dim l As New List(Of String)
        Dim i As Integer = 0
        Do
            Dim p As IntPtr = smaragdwork_entryname(i)
            If p = IntPtr.Zero Then Exit Do
            Dim n As String = Marshal.PtrToStringAnsi(p)
            If Not keep.ContainsKey(n) Then l.Add(n)
            i += 1
        Loop
        Return l
    End Function

    Private registered As Boolean = False

    <DllImport("libdl.so.2", CharSet:=CharSet.Ansi)>
    Private Function dlopen(file As String, mode As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Loads the shim from beside the host's assembly where it was built (RTLD_NOW Or
    ''' RTLD_GLOBAL), so that the Declares of assemblies elsewhere, and of the copies a test runner
    ''' makes, find it under its soname. Runs before RegisterAll is compiled: Mono binds a method's
    ''' DllImports when it compiles the method.
    ''' </summary>
    Friend Sub Preload()
        Dim so As String = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(Natives).Assembly.CodeBase).LocalPath), "libsmaragdwork.exe.so")
        If IO.File.Exists(so) Then dlopen(so, 2 Or &H100)
    End Sub

    ''' <summary>Hands every entry to the shim; once per process.</summary>
    Friend Sub RegisterAll()
        If registered Then Return
        registered = True
        For Each kv As KeyValuePair(Of String, [Delegate]) In Table()
            If smaragdwork_register(kv.Key, Marshal.GetFunctionPointerForDelegate(kv.Value)) = 0 Then
                Console.Error.WriteLine("[host] the shim has no entry " & kv.Key & " (regenerate shim/entries.h and rebuild)")
            End If
        Next
    End Sub

    Private Sub Build()
        ' records and slots
        Reg("S10getstringbyindex", New D_pi_p(AddressOf S10getstringbyindex))
        Reg("S10setstringbyindex", New D_pip_i(AddressOf S10setstringbyindex))
        Reg("S10setstringbyindex0", New D_pi_i(AddressOf S10setstringbyindex0))
        Reg("S10setstringbyindex1", New D_pi_i(AddressOf S10setstringbyindex1))
        Reg("S10getintegerbyindex", New D_pi_i(AddressOf S10getintegerbyindex))
        Reg("S10setintegerbyindex", New D_pii_i(AddressOf S10setintegerbyindex))
        Reg("S10getdecimalbyindex", New D_pi_m(AddressOf S10getdecimalbyindex))
        Reg("S10setdecimalbyindex", New D_pim_i(AddressOf S10setdecimalbyindex))
        Reg("S10getdoublebyindex", New D_pi_d(AddressOf S10getdoublebyindex))
        Reg("S10setdoublebyindex", New D_pid_i(AddressOf S10setdoublebyindex))
        Reg("S10getdatebyindex", New D_pi_d(AddressOf S10getdatebyindex))
        Reg("S10setdatebyindex", New D_pid_i(AddressOf S10setdatebyindex))
        Reg("S10getbooleanbyindex", New D_pi_b(AddressOf S10getbooleanbyindex))
        Reg("S10setbooleanbyindex", New D_pib_i(AddressOf S10setbooleanbyindex))
        Reg("S10getobjectbyindex", New D_pi_p(AddressOf S10getobjectbyindex))
        Reg("S10setobjectbyindex", New D_pip_i(AddressOf S10setobjectbyindex))
        Reg("S10getfolderbyindex", New D_pi_p(AddressOf S10getfolderbyindex))
        Reg("S10indexbyname", New D_pp_i(AddressOf S10indexbyname))
        Reg("S10slotbyname", New D_pp_p(AddressOf S10slotbyname))
        Reg("S10create", New D_p_p(AddressOf S10create))
        Reg("S10release", New D_p_i(AddressOf S10release))
        Reg("S10addref", New D_p_i(AddressOf S10addref))
        Reg("S10clear", New D_p_b(AddressOf S10clear))
        Reg("S10copy", New D_pp_i(AddressOf S10copy))
        Reg("S10deepcopy", New D_pp_i(AddressOf S10deepcopy))
        Reg("S10delta", New D_pppi_i(AddressOf S10delta))
        Reg("S10classname", New D_p_p(AddressOf S10classname))
        Reg("S10identification", New D_p_p(AddressOf S10identification))
        Reg("S10totalobjectcount", New D_p_i(AddressOf S10totalobjectcount))
        Reg("S10parent", New D_p_p(AddressOf S10parent))
        Reg("S10mainapplication", New D_p_p(AddressOf S10mainapplication))
        Reg("S10classrep", New D_pp_p(AddressOf S10classrep))
        Reg("S10runtime", New D__d(AddressOf S10runtime))
        Reg("S10validate", New D_pbb_b(AddressOf S10validate))
        Reg("S10lockobject", New D_p_p(AddressOf S10lockobject))
        Reg("S10unlockobject", New D_p_b(AddressOf S10unlockobject))
        Reg("S10resetcache", New D__b(AddressOf S10resetcache))
        Reg("S10licensemaxsessions", New D_p_i(AddressOf S10licensemaxsessions))
        Reg("S10select_all_cells", New D_pb_b(AddressOf S10select_all_cells))
        ' the Slot natives
        Reg("S10slot_name", New D_pi_p(AddressOf S10slot_name))
        Reg("S10slot_type", New D_pi_p(AddressOf S10slot_type))
        Reg("S10slot_isnull", New D_pi_i(AddressOf S10slot_isnull))
        Reg("S10slot_setnull", New D_pi_i(AddressOf S10slot_setnull))
        Reg("S10slot_setuserinput", New D_pip_i(AddressOf S10slot_setuserinput))
        Reg("S10slot_setcolor", New D_pii_i(AddressOf S10slot_setcolor))
        Reg("S10slot_setbackgroundcolor", New D_pii_i(AddressOf S10slot_setbackgroundcolor))
        Reg("S10slot_setstyle", New D_pip_i(AddressOf S10slot_setstyle))
        Reg("S10slot_link", New D_pi_p(AddressOf S10slot_link))
        Reg("S10slot_fromhistory", New D_pii_p(AddressOf S10slot_fromhistory))
        Reg("S10slot_tohistory", New D_pi_i(AddressOf S10slot_tohistory))
        Reg("S10slot_getnoinput", New D_pi_i(AddressOf S10slot_getnoinput))
        Reg("S10slot_setnoinput", New D_pii_i(AddressOf S10slot_setnoinput))
        Reg("S10slot_insync", New D_pi_i(AddressOf S10slot_insync))
        ' folders
        Reg("S10folder_size", New D_pi_i(AddressOf S10folder_size))
        Reg("S10folder_selectedindex", New D_pi_i(AddressOf S10folder_selectedindex))
        Reg("S10folder_selectedattribute", New D_pi_p(AddressOf S10folder_selectedattribute))
        Reg("S10folder_db_select", New D_pip_i(AddressOf S10folder_db_select))
        Reg("S10folder_db_selectappend", New D_pip_i(AddressOf S10folder_db_select))
        Reg("S10folder_db_insert", New D_pi_i(AddressOf S10folder_db_write))
        Reg("S10folder_db_delete", New D_pi_i(AddressOf S10folder_db_write))
        Reg("S10folder_db_update", New D_pirr_i(AddressOf S10folder_db_update))
        Reg("S10folder_sort", New D_pip_i(AddressOf S10folder_sort))
        Reg("S10folder_appendnewitem", New D_pi_p(AddressOf S10folder_appendnewitem))
        Reg("S10folder_insertnewitem", New D_pii_p(AddressOf S10folder_insertnewitem))
        Reg("S10folder_getreferences", New D_pip_i(AddressOf S10folder_getreferences))
        Reg("S10folder_system", New D_pipi_i(AddressOf S10folder_system))
        Reg("S10folder_getitem", New D_pii_p(AddressOf S10folder_getitem))
        Reg("S10folder_setitem", New D_piip_i(AddressOf S10folder_setitem))
        Reg("S10folder_appenditem", New D_pip_i(AddressOf S10folder_appenditem))
        Reg("S10folder_clear", New D_pi_i(AddressOf S10folder_clear))
        Reg("S10folder_insertitem", New D_piip_i(AddressOf S10folder_insertitem))
        Reg("S10folder_removeitem", New D_pii_i(AddressOf S10folder_removeitem))
        Reg("S10folder_rfc_db_select", New D_pipibp_i(AddressOf S10folder_rfc_db_select))
        Reg("S10folder_rfc_db_selectappend", New D_pipibp_i(AddressOf S10folder_rfc_db_select))
        Reg("S10folder_rfc_db_read", New D_pi_i(AddressOf S10folder_db_write))
        Reg("S10folder_classrep", New D_pi_p(AddressOf S10folder_classrep))
        ' screens, dialogs, messages
        Reg("S10nextscreen", New D_ppp_b(AddressOf S10nextscreen))
        Reg("S10startscreen", New D_ppp_p(AddressOf S10startscreen))
        Reg("S10dialog", New D_ppppiiib_b(AddressOf S10dialog))
        Reg("S10exitdialog", New D_p_b(AddressOf S10exitdialog))
        Reg("S10popup", New D_ppp_p(AddressOf S10popup))
        Reg("S10openwindow", New D_pppp_b(AddressOf S10openwindow))
        Reg("S10feedbackslot", New D_i_p(AddressOf S10feedbackslot))
        Reg("S10setfeedbackslot", New D_pii_b(AddressOf S10setfeedbackslot))
        Reg("S10actionparameter", New D_p_p(AddressOf S10actionparameter))
        Reg("S10uploadfilename", New D_pp_p(AddressOf S10uploadfilename))
        Reg("S10errormessageint", New D_ppp_b(AddressOf S10errormessageint))
        Reg("S10infomessageint", New D_ppp_b(AddressOf S10infomessageint))
        Reg("S10infomessage", New D_p10_b(AddressOf S10infomessage))
        Reg("S10messagetext", New D_p10_p(AddressOf S10messagetext))
        Reg("S10messagetextHTML", New D_p10_p(AddressOf S10messagetextHTML))
        Reg("S10messageexplanation", New D_p10_p(AddressOf S10messageexplanation))
        Reg("S10messageexplanationHTML", New D_p10_p(AddressOf S10messageexplanation))
        Reg("S10waitinginfo", New D_pp_b(AddressOf S10waitinginfo))
        Reg("S10log", New D_pp_b(AddressOf S10log))
        ' database (no connection)
        Reg("S10db_read", New D_pb_b(AddressOf S10db_read))
        Reg("S10db_insert", New D_p_b(AddressOf S10db_insert))
        Reg("S10db_update", New D_p_b(AddressOf S10db_update))
        Reg("S10db_delete", New D_p_b(AddressOf S10db_delete))
        Reg("S10db_commit", New D_p_b(AddressOf S10db_commit))
        Reg("S10db_rollback", New D_p_b(AddressOf S10db_rollback))
        Reg("S10db_command", New D_pp_b(AddressOf S10db_command))
        Reg("S10db_select", New D_pp_b(AddressOf S10db_command))
        Reg("S10db_insync", New D_p_b(AddressOf S10db_insync))
        Reg("S10db_setinsync", New D_pb_b(AddressOf S10db_setinsync))
        Reg("S10db_tablename", New D_p_p(AddressOf S10db_tablename))
        Reg("S10dbcommand", New D_p_p(AddressOf S10dbcommand))
        Reg("S10syserrordescription", New D_p_p(AddressOf S10syserrordescription))
        Reg("S10sqlrowsaffected", New D_p_i(AddressOf S10sqlrowsaffected))
        ' ERP (no connection)
        Reg("S10rfc_execute", New D_pb_p(AddressOf S10rfc_execute))
        Reg("S10rfc_request", New D_ppppipibp_b(AddressOf S10rfc_request))
        Reg("S10rfc_resolve", New D_ppi_b(AddressOf S10rfc_resolve))
        Reg("S10rfc_db_read", New D_pbbp_b(AddressOf S10rfc_db_read))
        Reg("S10rfc_db_select", New D_ppbp_b(AddressOf S10rfc_db_select))
        Reg("S10rfclogoff", New D__b(AddressOf S10rfclogoff))
        ' session (Session.vb)
        Reg("S10logon", New D_pp_b(AddressOf S10logon))
        Reg("S10logoff", New D__b(AddressOf S10logoff))
        Reg("S10trace", New D_bbpp_b(AddressOf S10trace))
        Reg("S10setuseroption", New D_pp_b(AddressOf S10setuseroption))
        Reg("S10getuseroption", New D_p_p(AddressOf S10getuseroption))
        Reg("S10setuserpassword", New D_p_b(AddressOf S10setuserpassword))
        Reg("S10checkuserpassword", New D_p_i(AddressOf S10checkuserpassword))
        ' remote calls from inside the host (RemoteSession.vb)
        Reg("S10outremote", New D_pp_p(AddressOf S10outremote))
        Reg("S10inremote", New D_pp_i(AddressOf S10inremote))
        Reg("S10messagesremote", New D_ii_p(AddressOf S10messagesremote))
        ' the workbench's generators and metadata readers (002)
        Reg("S10create_from_database", New D_pppp_p(AddressOf S10create_from_database))
        Reg("S10create_all_from_database", New D_pppp_p(AddressOf S10create_from_database))
        Reg("S10create_from_rfc", New D_ppbpppppp_p(AddressOf S10create_from_rfc))
        Reg("S10create_from_dd", New D_ppbpppppp_p(AddressOf S10create_from_rfc))
        Reg("S10check_rfc_connection", New D_pppp_p(AddressOf S10check_rfc_connection))
        Reg("S10check_source", New D_ppp_p(AddressOf S10check_source))
        Reg("S10generate_vb", New D_p_p(AddressOf S10generate))
        Reg("S10generate_html", New D_p_p(AddressOf S10generate))
        Reg("S10encrypt_password", New D_p_p(AddressOf S10encrypt_password))
        Reg("S10getclassattributes", New D_pppp_b(AddressOf S10getclassattributes))
        Reg("S10generate_html_table", New D_pppppp_p(AddressOf S10generate_html_table))
    End Sub

#Region "Helpers"
    Private ReadOnly Property H As Host
        Get
            Return Host.Current
        End Get
    End Property

    Private Function Rec(rds As IntPtr) As Record
        Return H.RecordOf(CInt(rds.ToInt64()))
    End Function

    ''' <summary>The record of a slot the code reads: computed slots are built first.</summary>
    Private Function Read(rds As IntPtr, index As Integer) As Record
        Dim r As Record = Rec(rds)
        H.BeforeRead(r, index)
        Return r
    End Function

    ''' <summary>The class name of a record, for the host's trace.</summary>
    Private Function Cn(rds As IntPtr) As String
        Try
            Return Rec(rds).Cls.Name
        Catch
            Return "?"
        End Try
    End Function

    Private Function Str(b As IntPtr) As String
        If b = IntPtr.Zero Then Return Nothing
        Return Marshal.PtrToStringBSTR(b)
    End Function

    ''' <summary>A string handed to NormeLor: a BSTR it reads and does not free.</summary>
    Private Function Bstr(s As String) As IntPtr
        Return Marshal.StringToBSTR(If(s, ""))
    End Function

    Private Sub Fault(name As String, e As Exception)
        Console.Error.WriteLine("[host] " & name & ": " & e.ToString())
    End Sub

    ''' <summary>A typed slot write of the S10set...byindex entries: 1, or 0 after a fault.</summary>
    Private Function Store(name As String, rds As IntPtr, index As Integer, value As Object, type As String) As Integer
        Try
            H.SetValue(Rec(rds), index, value, type)
            Return 1
        Catch e As Exception
            Fault(name, e) : Return 0
        End Try
    End Function

    Private Function Params(ParamArray p() As IntPtr) As List(Of String)
        Dim l As New List(Of String)
        For Each x As IntPtr In p
            If x <> IntPtr.Zero Then l.Add(Str(x))
        Next
        Return l
    End Function
#End Region

#Region "Records and slots"
    Function S10getstringbyindex(rds As IntPtr, index As Integer) As IntPtr
        Try
            Dim r As Record = Rec(rds)
            H.BeforeRead(r, index)
            Dim s As String = H.GetString(r, index)
            If s = "" Then Return IntPtr.Zero
            Dim last As String = Nothing
            If r.Cls.LastString.TryGetValue(index, last) AndAlso last = s Then Return New IntPtr(1)
            r.Cls.LastString(index) = s
            Return Bstr(s)
        Catch e As Exception
            Fault("S10getstringbyindex", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10setstringbyindex(rds As IntPtr, index As Integer, b As IntPtr) As Integer
        Try
            Dim r As Record = Rec(rds)
            Dim s As String = Str(b)
            r.Cls.LastString(index) = s
            H.SetValue(r, index, s, "String")
            Return 1
        Catch e As Exception
            Fault("S10setstringbyindex", e) : Return 0
        End Try
    End Function
    Function S10setstringbyindex0(rds As IntPtr, index As Integer) As Integer
        Return Store("S10setstringbyindex0", rds, index, "", "String")
    End Function
    Function S10setstringbyindex1(rds As IntPtr, index As Integer) As Integer
        Try
            Dim r As Record = Rec(rds)
            Dim s As String = Nothing
            r.Cls.LastString.TryGetValue(index, s)
            H.SetValue(r, index, s, "String")
            Return 1
        Catch e As Exception
            Fault("S10setstringbyindex1", e) : Return 0
        End Try
    End Function
    Function S10getintegerbyindex(rds As IntPtr, index As Integer) As Integer
        Try
            Return H.GetInteger(Read(rds, index), index)
        Catch e As Exception
            Fault("S10getintegerbyindex", e) : Return 0
        End Try
    End Function
    Function S10setintegerbyindex(rds As IntPtr, index As Integer, i As Integer) As Integer
        Return Store("S10setintegerbyindex", rds, index, i, "Integer")
    End Function
    Function S10getdecimalbyindex(rds As IntPtr, index As Integer) As Decimal
        Try
            Return H.GetDecimal(Read(rds, index), index)
        Catch e As Exception
            Fault("S10getdecimalbyindex", e) : Return 0D
        End Try
    End Function
    Function S10setdecimalbyindex(rds As IntPtr, index As Integer, i As Decimal) As Integer
        Return Store("S10setdecimalbyindex", rds, index, i, "Decimal")
    End Function
    Function S10getdoublebyindex(rds As IntPtr, index As Integer) As Double
        Try
            Return H.GetDouble(Read(rds, index), index)
        Catch e As Exception
            Fault("S10getdoublebyindex", e) : Return 0
        End Try
    End Function
    Function S10setdoublebyindex(rds As IntPtr, index As Integer, i As Double) As Integer
        Return Store("S10setdoublebyindex", rds, index, i, "Double")
    End Function
    Function S10getdatebyindex(rds As IntPtr, index As Integer) As Double
        Try
            Return H.GetDate(Read(rds, index), index).ToOADate()
        Catch e As Exception
            Fault("S10getdatebyindex", e) : Return 0
        End Try
    End Function
    Function S10setdatebyindex(rds As IntPtr, index As Integer, i As Double) As Integer
        Try
            H.SetValue(Rec(rds), index, DateTime.FromOADate(i), "Date")
            Return 1
        Catch e As Exception
            Fault("S10setdatebyindex", e) : Return 0
        End Try
    End Function
    Function S10getbooleanbyindex(rds As IntPtr, index As Integer) As Boolean
        Try
            Return H.GetBoolean(Read(rds, index), index)
        Catch e As Exception
            Fault("S10getbooleanbyindex", e) : Return False
        End Try
    End Function
    Function S10setbooleanbyindex(rds As IntPtr, index As Integer, i As Boolean) As Integer
        Return Store("S10setbooleanbyindex", rds, index, i, "Boolean")
    End Function
    Function S10getobjectbyindex(rds As IntPtr, index As Integer) As IntPtr
        Try
            Dim o As Record = H.GetObject(Read(rds, index), index)
            If o Is Nothing Then Return IntPtr.Zero
            Return o.Unk
        Catch e As Exception
            Fault("S10getobjectbyindex", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10setobjectbyindex(rds As IntPtr, index As Integer, p As IntPtr) As Integer
        Try
            Dim r As Record = Rec(rds)
            Dim o As Record = If(p = IntPtr.Zero, Nothing, Rec(p))
            H.SetValue(r, index, o, "Object")
            If o IsNot Nothing Then H.Adopt(o, r, index, False)
            Return 1
        Catch e As Exception
            Fault("S10setobjectbyindex", e) : Return 0
        End Try
    End Function
    Function S10getfolderbyindex(rds As IntPtr, index As Integer) As IntPtr
        Try
            Dim f As HostFolder = H.GetFolder(Read(rds, index), index)
            If f Is Nothing Then Return IntPtr.Zero
            Return f.Unk
        Catch e As Exception
            Fault("S10getfolderbyindex", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10indexbyname(rds As IntPtr, name As IntPtr) As Integer
        Try
            Return H.SlotIndex(Rec(rds).Cls, Str(name))
        Catch e As Exception
            Fault("S10indexbyname", e) : Return 0
        End Try
    End Function

    ''' <summary>{IUnknown of the record's wrapper, Int32 slot index at IntPtr.Size}.</summary>
    Private slotrefmem As IntPtr = IntPtr.Zero
    Private Function SlotRef(r As Record, index As Integer) As IntPtr
        If r Is Nothing OrElse r.Unk = IntPtr.Zero OrElse index < 1 Then Return IntPtr.Zero
        If slotrefmem = IntPtr.Zero Then slotrefmem = Marshal.AllocHGlobal(2 * IntPtr.Size)
        Marshal.WriteIntPtr(slotrefmem, 0, r.Unk)
        Marshal.WriteInt32(slotrefmem, IntPtr.Size, index)
        Return slotrefmem
    End Function
    Function S10slotbyname(rds As IntPtr, name As IntPtr) As IntPtr
        Try
            Dim r As Record = Rec(rds)
            Return SlotRef(r, r.Cls.FindSlot(Str(name)))
        Catch e As Exception
            Fault("S10slotbyname", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10create(name As IntPtr) As IntPtr
        Try
            Dim n As String = Str(name)
            If n = "" Then Return IntPtr.Zero
            Dim r As Record = H.CreateRecord(H.ClassOf(n), Nothing, 0)
            Return r.Unk
        Catch e As Exception
            Fault("S10create", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10release(rds As IntPtr) As Integer
        Try
            Dim r As Record = Rec(rds)
            r.Refs -= 1
            Return r.Refs
        Catch e As Exception
            Fault("S10release", e) : Return 0
        End Try
    End Function
    Function S10addref(rds As IntPtr) As Integer
        Try
            Dim r As Record = Rec(rds)
            r.Refs += 1
            Return r.Refs
        Catch e As Exception
            Fault("S10addref", e) : Return 0
        End Try
    End Function
    Function S10clear(rds As IntPtr) As Boolean
        Try
            H.ClearRecord(Rec(rds))
            Return True
        Catch e As Exception
            Fault("S10clear", e) : Return False
        End Try
    End Function
    Function S10copy(rds As IntPtr, rds2 As IntPtr) As Integer
        Try
            Return H.CopyRecord(Rec(rds2), Rec(rds), False)
        Catch e As Exception
            Fault("S10copy", e) : Return 0
        End Try
    End Function
    Function S10deepcopy(rds As IntPtr, rds2 As IntPtr) As Integer
        Try
            Return H.CopyRecord(Rec(rds2), Rec(rds), True)
        Catch e As Exception
            Fault("S10deepcopy", e) : Return 0
        End Try
    End Function
    Function S10delta(rds As IntPtr, rds2 As IntPtr, folderrds As IntPtr, folderattrno As Integer) As Integer
        Try
            Return H.Delta(Rec(rds), Rec(rds2))
        Catch e As Exception
            Fault("S10delta", e) : Return 0
        End Try
    End Function
    Function S10classname(rds As IntPtr) As IntPtr
        Try
            Return Bstr(Rec(rds).Cls.Name)
        Catch e As Exception
            Fault("S10classname", e) : Return Bstr("")
        End Try
    End Function
    Function S10identification(rds As IntPtr) As IntPtr
        Return Bstr(H.ServerId)
    End Function
    Function S10totalobjectcount(rds As IntPtr) As Integer
        Return H.RecordCount
    End Function
    ''' <summary>The application an object belongs to: the object at the top of the records that hold it.</summary>
    Function S10parent(rds As IntPtr) As IntPtr
        Try
            Dim r As Record = Rec(rds)
            While r.Parent IsNot Nothing
                r = r.Parent
            End While
            Return r.Unk
        Catch e As Exception
            Fault("S10parent", e) : Return IntPtr.Zero
        End Try
    End Function
    ''' <summary>The session's main application: the object of the start screen's class.</summary>
    Function S10mainapplication(rds As IntPtr) As IntPtr
        Try
            Dim m As Record = H.MainApplication()
            If m IsNot Nothing Then Return m.Unk
            Return S10parent(rds)
        Catch e As Exception
            Fault("S10mainapplication", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10classrep(rds As IntPtr, name As IntPtr) As IntPtr
        Try
            Dim n As String = Str(name)
            Dim c As HostClass = If(n = "", Rec(rds).Cls, H.ClassOf(n))
            Return H.ClassRep(c).Unk
        Catch e As Exception
            Fault("S10classrep", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10runtime() As Double
        Return H.Runtime()
    End Function
    Function S10validate(rds As IntPtr, deep As Boolean, changed As Boolean) As Boolean
        Return True
    End Function
    Function S10lockobject(rds As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function
    Function S10unlockobject(rds As IntPtr) As Boolean
        Return True
    End Function
    Function S10resetcache() As Boolean
        Return True
    End Function
    ''' <summary>The stand-in holds no licence: it grants no sessions.</summary>
    Function S10licensemaxsessions(rds As IntPtr) As Integer
        Return 0
    End Function
    Function S10select_all_cells(rds As IntPtr, sel As Boolean) As Boolean
        Return True
    End Function
#End Region

#Region "Slot natives"
    Function S10slot_name(rds As IntPtr, index As Integer) As IntPtr
        Try
            Dim n As String = Rec(rds).Cls.SlotName(index)
            If n = "" Then Return IntPtr.Zero
            Return Bstr(n)
        Catch e As Exception
            Fault("S10slot_name", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10slot_type(rds As IntPtr, index As Integer) As IntPtr
        Try
            Return Bstr(H.SlotTypeOf(Rec(rds), index))
        Catch e As Exception
            Fault("S10slot_type", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10slot_isnull(rds As IntPtr, index As Integer) As Integer
        Try
            Return If(H.IsNull(Rec(rds), index), 1, 0)
        Catch e As Exception
            Fault("S10slot_isnull", e) : Return 1
        End Try
    End Function
    Function S10slot_setnull(rds As IntPtr, index As Integer) As Integer
        Try
            H.SetNull(Rec(rds), index)
            Return 1
        Catch e As Exception
            Fault("S10slot_setnull", e) : Return 0
        End Try
    End Function
    Function S10slot_setuserinput(rds As IntPtr, index As Integer, text As IntPtr) As Integer
        Try
            H.SetInput(Rec(rds), index, Str(text))
            H.AfterInput(Rec(rds), index)
            Return 1
        Catch e As Exception
            Fault("S10slot_setuserinput", e) : Return 0
        End Try
    End Function
    ''' <summary>Colours and styles only change how the screen shows a slot.</summary>
    Function S10slot_setcolor(rds As IntPtr, index As Integer, color As Integer) As Integer
        Return 1
    End Function
    Function S10slot_setbackgroundcolor(rds As IntPtr, index As Integer, color As Integer) As Integer
        Return 1
    End Function
    Function S10slot_setstyle(rds As IntPtr, index As Integer, style As IntPtr) As Integer
        Return 1
    End Function
    ''' <summary>The record behind a key slot comes from the database: none here.</summary>
    Function S10slot_link(rds As IntPtr, index As Integer) As IntPtr
        Return IntPtr.Zero
    End Function
    Function S10slot_fromhistory(rds As IntPtr, index As Integer, historyindex As Integer) As IntPtr
        Try
            Dim s As String = H.FromHistory(Rec(rds), index, historyindex)
            If s Is Nothing Then Return IntPtr.Zero
            Return Bstr(s)
        Catch e As Exception
            Fault("S10slot_fromhistory", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10slot_tohistory(rds As IntPtr, index As Integer) As Integer
        Try
            H.ToHistory(Rec(rds), index)
            Return 1
        Catch e As Exception
            Fault("S10slot_tohistory", e) : Return 0
        End Try
    End Function
    Function S10slot_getnoinput(rds As IntPtr, index As Integer) As Integer
        Try
            Return If(Rec(rds).NoInput.Contains(index), 1, 0)
        Catch e As Exception
            Fault("S10slot_getnoinput", e) : Return 0
        End Try
    End Function
    Function S10slot_setnoinput(rds As IntPtr, index As Integer, noinput As Integer) As Integer
        Try
            If noinput <> 0 Then Rec(rds).NoInput.Add(index) Else Rec(rds).NoInput.Remove(index)
            Return 1
        Catch e As Exception
            Fault("S10slot_setnoinput", e) : Return 0
        End Try
    End Function
    ''' <summary>No slot agrees with a database here.</summary>
    Function S10slot_insync(rds As IntPtr, index As Integer) As Integer
        Return 0
    End Function
#End Region

#Region "Folders"
    Private Function Fo(rds As IntPtr, attrno As Integer) As HostFolder
        Return H.GetFolder(Rec(rds), attrno)
    End Function
    Function S10folder_size(rds As IntPtr, attrno As Integer) As Integer
        Try
            Return Fo(rds, attrno).Items.Count
        Catch e As Exception
            Fault("S10folder_size", e) : Return 0
        End Try
    End Function
    ''' <summary>No row is selected: no one works on the screen.</summary>
    Function S10folder_selectedindex(rds As IntPtr, attrno As Integer) As Integer
        Return -1
    End Function
    Function S10folder_selectedattribute(rds As IntPtr, attrno As Integer) As IntPtr
        Return IntPtr.Zero
    End Function
    Function S10folder_db_select(rds As IntPtr, attrno As Integer, statement As IntPtr) As Integer
        H.Trace("database select (no connection): " & Str(statement))
        Return 0
    End Function
    Function S10folder_db_write(rds As IntPtr, attrno As Integer) As Integer
        Return 0
    End Function
    Function S10folder_db_update(rds As IntPtr, attrno As Integer, ByRef inserted_rows As Integer, ByRef updated_rows As Integer) As Integer
        inserted_rows = 0
        updated_rows = 0
        Return 0
    End Function
    Function S10folder_sort(rds As IntPtr, attrno As Integer, options As IntPtr) As Integer
        Try
            H.SortFolder(Fo(rds, attrno), Str(options))
            Return 1
        Catch e As Exception
            Fault("S10folder_sort", e) : Return 0
        End Try
    End Function
    Function S10folder_appendnewitem(rds As IntPtr, attrno As Integer) As IntPtr
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            Return H.NewItem(f, f.Items.Count).Unk
        Catch e As Exception
            Fault("S10folder_appendnewitem", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10folder_insertnewitem(rds As IntPtr, attrno As Integer, index As Integer) As IntPtr
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            Return H.NewItem(f, Math.Max(0, Math.Min(index, f.Items.Count))).Unk
        Catch e As Exception
            Fault("S10folder_insertnewitem", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10folder_getreferences(rds As IntPtr, attrno As Integer, objrds As IntPtr) As Integer
        Try
            Dim o As Record = Rec(objrds)
            Return Fo(rds, attrno).Items.Where(Function(x) x Is o).Count()
        Catch e As Exception
            Fault("S10folder_getreferences", e) : Return 0
        End Try
    End Function
    ''' <summary>Session list, counters, cancelling sessions and the event log of the server.</summary>
    Function S10folder_system(rds As IntPtr, attrno As Integer, systemname As IntPtr, operation As Integer) As Integer
        Return 0
    End Function
    Function S10folder_getitem(rds As IntPtr, attrno As Integer, index As Integer) As IntPtr
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            If index < 0 OrElse index >= f.Items.Count Then Return IntPtr.Zero
            Return f.Items(index).Unk
        Catch e As Exception
            Fault("S10folder_getitem", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10folder_setitem(rds As IntPtr, attrno As Integer, index As Integer, punk As IntPtr) As Integer
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            Dim o As Record = H.RecordOfObject(Marshal.GetObjectForIUnknown(punk))
            If o Is Nothing OrElse index < 0 OrElse index >= f.Items.Count Then Return 0
            f.Items(index) = o
            H.Touch(f)
            Return 1
        Catch e As Exception
            Fault("S10folder_setitem", e) : Return 0
        End Try
    End Function
    Function S10folder_appenditem(rds As IntPtr, attrno As Integer, objrds As IntPtr) As Integer
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            H.PutItem(f, f.Items.Count, Rec(objrds))
            Return 1
        Catch e As Exception
            Fault("S10folder_appenditem", e) : Return 0
        End Try
    End Function
    Function S10folder_clear(rds As IntPtr, attrno As Integer) As Integer
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            If f.Items.Count > 0 Then H.Touch(f)
            f.Items.Clear()
            f.IsNull = False
            Return 1
        Catch e As Exception
            Fault("S10folder_clear", e) : Return 0
        End Try
    End Function
    Function S10folder_insertitem(rds As IntPtr, attrno As Integer, index As Integer, objrds As IntPtr) As Integer
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            H.PutItem(f, Math.Max(0, Math.Min(index, f.Items.Count)), Rec(objrds))
            Return 1
        Catch e As Exception
            Fault("S10folder_insertitem", e) : Return 0
        End Try
    End Function
    Function S10folder_removeitem(rds As IntPtr, attrno As Integer, index As Integer) As Integer
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            If index < 0 OrElse index >= f.Items.Count Then Return 0
            f.Items.RemoveAt(index)
            H.Touch(f)
            Return 1
        Catch e As Exception
            Fault("S10folder_removeitem", e) : Return 0
        End Try
    End Function
    Function S10folder_rfc_db_select(rds As IntPtr, attrno As Integer, statement As IntPtr, maxrows As Integer, deferred As Boolean, id As IntPtr) As Integer
        H.Trace("ERP table select (no connection): " & Str(statement))
        Return 0
    End Function
    Function S10folder_classrep(rds As IntPtr, attrno As Integer) As IntPtr
        Try
            Dim f As HostFolder = Fo(rds, attrno)
            If f.ItemClass = "" Then Return IntPtr.Zero
            Return H.ClassRep(H.ClassOf(f.ItemClass)).Unk
        Catch e As Exception
            Fault("S10folder_classrep", e) : Return IntPtr.Zero
        End Try
    End Function
#End Region

#Region "Screens, dialogs, messages"
    Function S10nextscreen(rds As IntPtr, name As IntPtr, tabid As IntPtr) As Boolean
        Try
            H.QueueScreen(Rec(rds), Str(name), Str(tabid), "screen")
            Return True
        Catch e As Exception
            Fault("S10nextscreen", e) : Return False
        End Try
    End Function
    Function S10startscreen(rds As IntPtr, name As IntPtr, tabid As IntPtr) As IntPtr
        Try
            Dim r As Record = H.QueueScreen(Rec(rds), Str(name), Str(tabid), "screen")
            Return If(r Is Nothing, IntPtr.Zero, r.Unk)
        Catch e As Exception
            Fault("S10startscreen", e) : Return IntPtr.Zero
        End Try
    End Function
    Function S10dialog(rds As IntPtr, name As IntPtr, optionstring As IntPtr, title As IntPtr, titlebgcolor As Integer, width As Integer, height As Integer, inline As Boolean) As Boolean
        Try
            H.QueueScreen(Rec(rds), Str(name), Str(title), "dialog")
            Return True
        Catch e As Exception
            Fault("S10dialog", e) : Return False
        End Try
    End Function
    Function S10exitdialog(rds As IntPtr) As Boolean
        H.Show("dialog closed")
        Return True
    End Function
    Function S10popup(rds As IntPtr, name As IntPtr, optionstring As IntPtr) As IntPtr
        H.Show("popup " & Str(name) & " " & Str(optionstring))
        Return IntPtr.Zero
    End Function
    Function S10openwindow(rds As IntPtr, url As IntPtr, name As IntPtr, options As IntPtr) As Boolean
        H.Show("window " & Str(url) & If(Str(name) <> "", " (" & Str(name) & ")", ""))
        Return True
    End Function
    ''' <summary>No dialog waits for an answer: no feedback slot.</summary>
    Function S10feedbackslot(leveldiff As Integer) As IntPtr
        Return IntPtr.Zero
    End Function
    Function S10setfeedbackslot(rds As IntPtr, attrno As Integer, leveldiff As Integer) As Boolean
        Return True
    End Function
    Function S10actionparameter(rds As IntPtr) As IntPtr
        Return Bstr(H.ActionParameter)
    End Function
    Function S10uploadfilename(rds As IntPtr, name As IntPtr) As IntPtr
        Try
            Return Bstr(H.UploadedFile(Str(name)))
        Catch e As Exception
            Fault("S10uploadfilename", e) : Return Bstr("")
        End Try
    End Function
    Function S10errormessageint(rds As IntPtr, text As IntPtr, explanation As IntPtr) As Boolean
        H.AddMessage("error", Str(text), Str(explanation))
        Return True
    End Function
    Function S10infomessageint(rds As IntPtr, text As IntPtr, explanation As IntPtr) As Boolean
        H.AddMessage("info", Str(text), Str(explanation))
        Return True
    End Function
    Function S10infomessage(rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As Boolean
        H.AddMessage("info", H.MessageText(Str(msgid), Params(par1, par2, par3, par4, par5, par6, par7, par8, par9)), "")
        Return True
    End Function
    ''' <summary>The host's message texts are not in the repository: the id and its parameters.</summary>
    Function S10messagetext(rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
        Return Bstr(H.MessageText(Str(msgid), Params(par1, par2, par3, par4, par5, par6, par7, par8, par9)))
    End Function
    Function S10messagetextHTML(rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
        Return Bstr(Net.WebUtility.HtmlEncode(H.MessageText(Str(msgid), Params(par1, par2, par3, par4, par5, par6, par7, par8, par9))))
    End Function
    Function S10messageexplanation(rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
        Return Bstr("")
    End Function
    Function S10waitinginfo(rds As IntPtr, text As IntPtr) As Boolean
        H.Show("waiting: " & Str(text))
        Return True
    End Function
    Function S10log(rds As IntPtr, text As IntPtr) As Boolean
        H.AddMessage("log", Str(text), "")
        Return True
    End Function
#End Region

#Region "Database: no connection"
    Private Const NoDatabase As String = "No database connection (host stand-in)"
    Function S10db_read(rds As IntPtr, cache As Boolean) As Boolean
        Try
            Return H.DatabaseCall(Rec(rds), "DatabaseRead_", "database read")
        Catch e As Exception
            Fault("S10db_read", e) : Return False
        End Try
    End Function
    Function S10db_insert(rds As IntPtr) As Boolean
        H.Trace("database insert (no connection)")
        Return False
    End Function
    Function S10db_update(rds As IntPtr) As Boolean
        Try
            Return H.DatabaseCall(Rec(rds), "DatabaseUpdate_", "database update")
        Catch e As Exception
            Fault("S10db_update", e) : Return False
        End Try
    End Function
    Function S10db_delete(rds As IntPtr) As Boolean
        H.Trace("database delete (no connection)")
        Return False
    End Function
    Function S10db_commit(rds As IntPtr) As Boolean
        H.Trace("database commit (no connection)")
        Return False
    End Function
    Function S10db_rollback(rds As IntPtr) As Boolean
        H.Trace("database rollback (no connection)")
        Return False
    End Function
    Function S10db_command(rds As IntPtr, command As IntPtr) As Boolean
        H.Trace("database command (no connection): " & Str(command))
        Return False
    End Function
    Function S10db_insync(rds As IntPtr) As Boolean
        Try
            Return Rec(rds).InSync
        Catch e As Exception
            Fault("S10db_insync", e) : Return False
        End Try
    End Function
    Function S10db_setinsync(rds As IntPtr, b As Boolean) As Boolean
        Try
            Rec(rds).InSync = b
            Return True
        Catch e As Exception
            Fault("S10db_setinsync", e) : Return False
        End Try
    End Function
    Function S10db_tablename(rds As IntPtr) As IntPtr
        Return Bstr("")
    End Function
    Function S10dbcommand(rds As IntPtr) As IntPtr
        Return Bstr("")
    End Function
    Function S10syserrordescription(rds As IntPtr) As IntPtr
        Return Bstr(NoDatabase)
    End Function
    Function S10sqlrowsaffected(rds As IntPtr) As Integer
        Return 0
    End Function
#End Region

#Region "ERP: no connection"
    Private Const NoErp As String = "No connection to the ERP system (host stand-in)"
    Function S10rfc_execute(rds As IntPtr, logonuser As Boolean) As IntPtr
        H.Trace("ERP execute " & Cn(rds) & " (no connection)")
        Return Bstr(NoErp)
    End Function
    Function S10rfc_request(rds As IntPtr, type As IntPtr, name As IntPtr, inrds As IntPtr, intattrno As Integer, outrds As IntPtr, outattrno As Integer, deferred As Boolean, id As IntPtr) As Boolean
        H.Trace("ERP call " & Str(name) & " (no connection)")
        Try
            H.TraceRows(Rec(inrds), intattrno)
        Catch e As Exception
            Fault("S10rfc_request", e)
        End Try
        Return False
    End Function
    Function S10rfc_resolve(rds As IntPtr, folderrds As IntPtr, folderattrno As Integer) As Boolean
        Return True
    End Function
    Function S10rfc_db_read(rds As IntPtr, cache As Boolean, deferred As Boolean, id As IntPtr) As Boolean
        H.Trace("ERP table read " & Cn(rds) & " (no connection)")
        Try
            H.TraceRow(Rec(rds))
        Catch e As Exception
            Fault("S10rfc_db_read", e)
        End Try
        Return False
    End Function
    Function S10rfc_db_select(rds As IntPtr, command As IntPtr, deferred As Boolean, id As IntPtr) As Boolean
        H.Trace("ERP table select (no connection): " & Str(command))
        Return False
    End Function
    Function S10rfclogoff() As Boolean
        Return False
    End Function
#End Region

#Region "Session"
    ''' <summary>The stand-in has no user store: it logs no one else on.</summary>
    Function S10logon(user As IntPtr, password As IntPtr) As Boolean
        Return False
    End Function
    Function S10logoff() As Boolean
        H.Show("logoff")
        Return True
    End Function
    Function S10trace(trace_sql As Boolean, trace_application As Boolean, trace_user As IntPtr, s10systemname As IntPtr) As Boolean
        Return True
    End Function
    Function S10setuseroption(id As IntPtr, value As IntPtr) As Boolean
        H.UserOptions(Str(id)) = Str(value)
        Return True
    End Function
    Function S10getuseroption(id As IntPtr) As IntPtr
        Dim v As String = Nothing
        H.UserOptions.TryGetValue(Str(id), v)
        Return Bstr(v)
    End Function
    Function S10setuserpassword(value As IntPtr) As Boolean
        Return False
    End Function
    Function S10checkuserpassword(value As IntPtr) As Integer
        Return If(Str(value) = H.Password, 1, 0)
    End Function
    ''' <summary>The parameters of a remote request: the queued entries as they are.</summary>
    Function S10outremote(url As IntPtr, pmsg As IntPtr) As IntPtr
        Return Bstr(Str(pmsg))
    End Function
    ''' <summary>A reply taken in: 0, no further round trip.</summary>
    Function S10inremote(url As IntPtr, input As IntPtr) As Integer
        Return 0
    End Function
    Function S10messagesremote(index As Integer, part As Integer) As IntPtr
        Return IntPtr.Zero
    End Function
#End Region

#Region "Workbench (002): generators and metadata readers"
    Function S10create_from_database(foldername As IntPtr, tabname As IntPtr, assembly As IntPtr, dbconnection As IntPtr) As IntPtr
        Return Bstr(NoDatabase)
    End Function
    Function S10create_from_rfc(project As IntPtr, rfcname As IntPtr, hull As Boolean, prefix As IntPtr, assembly As IntPtr, rfcconnection As IntPtr, rfcuser As IntPtr, rfcpassword As IntPtr, rfcclient As IntPtr) As IntPtr
        Return Bstr(NoErp)
    End Function
    Function S10check_rfc_connection(connectionstring As IntPtr, client As IntPtr, user As IntPtr, password As IntPtr) As IntPtr
        Return Bstr(NoErp)
    End Function
    ''' <summary>Zero is the answer without findings: no syntax error, nothing to report.</summary>
    Function S10check_source(foldername As IntPtr, name As IntPtr, source As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function
    ''' <summary>Zero is the answer without an error; the stand-in generates no files.</summary>
    Function S10generate(filename As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function
    Function S10encrypt_password(password As IntPtr) As IntPtr
        Return Bstr(Str(password))
    End Function
    Function S10getclassattributes(rds As IntPtr, foldername As IntPtr, classname As IntPtr, into As IntPtr) As Boolean
        Return False
    End Function
    Function S10generate_html_table(folderpath As IntPtr, genclassname As IntPtr, viewname As IntPtr, cssclass As IntPtr, s10object As IntPtr, colselection As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function
#End Region

End Module
