' Wraps one host-side object so .NET business code can work with it. The host hands this
' COM-visible wrapper its own object pointer and a factory through OnCreate; the wrapper then
' builds the matching .NET object and later runs that object's methods by name through CallByName.
' Almost every other member forwards to an export of the host executable, passing Handle first.
' Strings go out as BSTRs that are freed right after each call, and returned host object pointers
' are turned back into their wrappers' .NET objects. Per-class state (method delegates, cached
' strings per attribute index, the session) lives on the factory, so OnCreate must succeed before
' any other member is used.
Imports System.Runtime.InteropServices
Imports System.Web
''' <summary>
''' ClassInterfaceType.None stops COM from generating a class interface, so COM clients reach this
''' object only through ISmaragdObject; the Guid attribute gives the class the fixed identity held
''' in ClassId.
''' </summary>
<Guid(SmaragdObject.ClassId), ClassInterface(ClassInterfaceType.None)> _
Public Class SmaragdObject
  Implements ISmaragdObject
    ''' <summary>
    ''' These constants are read by the Guid attributes on the class and on ISmaragdObject, so
    ''' changing one changes the COM identity that existing registrations point to.
    ''' </summary>
    Public Const ClassId As String = "5ef75b5c-71d0-416a-858f-01fd4a847a3e"
    Public Const InterfaceId As String = "65062276-854b-4056-b185-df74453234b0"
    Public Const EventsId As String = "ef1a0c04-5437-4448-9791-482ae541895e"

    ''' <summary>
    ''' Set in OnCreate from the factory pointer the host passes in. Through it the wrapper reaches
    ''' the method tables, the string cache, the session and the class name used in error text.
    ''' </summary>
    Friend ComFactory As Factory
    ''' <summary>
    ''' The host's pointer for this object, passed as the first argument to nearly every host
    ''' export. It stays IntPtr.Zero if OnCreate returned early, and every forwarding member then
    ''' sends a zero handle.
    ''' </summary>
    Friend Handle As IntPtr
    ''' <summary>
    ''' The .NET object paired with this wrapper. Members that resolve a host pointer
    ''' (ObjectByIndex, Create, ParentApplication, ClassRep and others) return this object rather
    ''' than the wrapper itself.
    ''' </summary>
    Friend S10Netobject As Any

    ''' <summary>
    ''' Holds the exception most recently raised by ErrorMessage on this wrapper. CallByName clears
    ''' it at the start of each dispatch, and Validate rethrows it when host validation fails.
    ''' </summary>
    Friend CurrErrorMessageException As ErrorMessageException = Nothing

#Region "DllImports"
    ''' <summary>
    ''' Convention for every export below: rds is a host object handle, string arguments are BSTR
    ''' pointers that the calling wrapper allocates with StringToBSTR and frees after the call, and
    ''' string results come back as BSTR pointers read with PtrToStringBSTR.
    ''' </summary>
    Private Declare Function S10actionparameter Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10getstringbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10setstringbyindex0 Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10setstringbyindex1 Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10setstringbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, b As IntPtr) As Integer
    Private Declare Function S10getintegerbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10setintegerbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, i As Integer) As Integer
    Private Declare Function S10getdecimalbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Decimal
    Private Declare Function S10setdecimalbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, i As Decimal) As Integer
    Private Declare Function S10getdoublebyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Double
    Private Declare Function S10setdoublebyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, i As Double) As Integer
    Private Declare Function S10getdatebyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Double
    Private Declare Function S10setdatebyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, i As Double) As Integer
    Private Declare Function S10getbooleanbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Boolean
    Private Declare Function S10setbooleanbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, i As Boolean) As Integer
    Private Declare Function S10getobjectbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10setobjectbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, p As IntPtr) As Integer
    Private Declare Function S10getfolderbyindex Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10create Lib "smaragdwork.exe" (name As IntPtr) As IntPtr
    Private Declare Function S10release Lib "smaragdwork.exe" (rds As IntPtr) As Integer
    Private Declare Function S10addref Lib "smaragdwork.exe" (rds As IntPtr) As Integer
    Private Declare Function S10runtime Lib "smaragdwork.exe" () As Double
    Private Declare Function S10validate Lib "smaragdwork.exe" (rds As IntPtr, deep As Boolean, changed As Boolean) As Boolean
    Private Declare Function S10errormessageint Lib "smaragdwork.exe" (rds As IntPtr, text As IntPtr, explanation As IntPtr) As Boolean
    Private Declare Function S10infomessageint Lib "smaragdwork.exe" (rds As IntPtr, text As IntPtr, explanation As IntPtr) As Boolean
    Private Declare Function S10waitinginfo Lib "smaragdwork.exe" (rds As IntPtr, text As IntPtr) As Boolean
    Private Declare Function S10log Lib "smaragdwork.exe" (rds As IntPtr, text As IntPtr) As Boolean
    Private Declare Function S10indexbyname Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr) As Integer
    Private Declare Function S10slotbyname Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr) As IntPtr
    Private Declare Function S10popup Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr, optionstring As IntPtr) As IntPtr
    Private Declare Function S10dialog Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr, optionstring As IntPtr, title As IntPtr, titlebgcolor As Integer, width As Integer, height As Integer, inline As Boolean) As Boolean
    Private Declare Function S10exitdialog Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10feedbackslot Lib "smaragdwork.exe" (leveldiff As Integer) As IntPtr
    Private Declare Function S10setfeedbackslot Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, leveldiff As Integer) As Boolean
    Private Declare Function S10syserrordescription Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10sqlrowsaffected Lib "smaragdwork.exe" (rds As IntPtr) As Integer
    Private Declare Function S10nextscreen Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr, tabid As IntPtr) As Boolean
    Private Declare Function S10parent Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10mainapplication Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10clear Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10dbcommand Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10classrep Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr) As IntPtr
    Private Declare Function S10openwindow Lib "smaragdwork.exe" (rds As IntPtr, url As IntPtr, name As IntPtr, options As IntPtr) As Boolean
    Private Declare Function S10startscreen Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr, tabid As IntPtr) As IntPtr
    Private Declare Function S10infomessage Lib "smaragdwork.exe" (rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As Boolean
    Private Declare Function S10messagetext Lib "smaragdwork.exe" (rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
    Private Declare Function S10messageexplanation Lib "smaragdwork.exe" (rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
    Private Declare Function S10messagetextHTML Lib "smaragdwork.exe" (rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
    Private Declare Function S10messageexplanationHTML Lib "smaragdwork.exe" (rds As IntPtr, msgid As IntPtr, par1 As IntPtr, par2 As IntPtr, par3 As IntPtr, par4 As IntPtr, par5 As IntPtr, par6 As IntPtr, par7 As IntPtr, par8 As IntPtr, par9 As IntPtr) As IntPtr
    Private Declare Function S10uploadfilename Lib "smaragdwork.exe" (rds As IntPtr, name As IntPtr) As IntPtr
    Private Declare Function S10lockobject Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10unlockobject Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10copy Lib "smaragdwork.exe" (rds As IntPtr, rds2 As IntPtr) As Integer
    Private Declare Function S10deepcopy Lib "smaragdwork.exe" (rds As IntPtr, rds2 As IntPtr) As Integer
    Private Declare Function S10delta Lib "smaragdwork.exe" (rds As IntPtr, rds2 As IntPtr, folderrds As IntPtr, folderattrno As Integer) As Integer
    Private Declare Function S10classname Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10identification Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10totalobjectcount Lib "smaragdwork.exe" (rds As IntPtr) As Integer
    Private Declare Function S10rfc_execute Lib "smaragdwork.exe" (rds As IntPtr, logonuser As Boolean) As IntPtr
    Private Declare Function S10db_commit Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_rollback Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_read Lib "smaragdwork.exe" (rds As IntPtr, cache As Boolean) As Boolean
    Private Declare Function S10db_insert Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_update Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_delete Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_command Lib "smaragdwork.exe" (rds As IntPtr, command As IntPtr) As Boolean
    Private Declare Function S10db_select Lib "smaragdwork.exe" (rds As IntPtr, command As IntPtr) As Boolean
    Private Declare Function S10db_insync Lib "smaragdwork.exe" (rds As IntPtr) As Boolean
    Private Declare Function S10db_setinsync Lib "smaragdwork.exe" (rds As IntPtr, b As Boolean) As Boolean
    Private Declare Function S10db_tablename Lib "smaragdwork.exe" (rds As IntPtr) As IntPtr
    Private Declare Function S10rfc_db_read Lib "smaragdwork.exe" (rds As IntPtr, cache As Boolean, deferred As Boolean, id As IntPtr) As Boolean
    Private Declare Function S10rfc_db_select Lib "smaragdwork.exe" (rds As IntPtr, command As IntPtr, deferred As Boolean, id As IntPtr) As Boolean
    Private Declare Function S10rfc_request Lib "smaragdwork.exe" (rds As IntPtr, type As IntPtr, name As IntPtr, inrds As IntPtr, intattrno As Integer, outrds As IntPtr, outattrno As Integer, deferred As Boolean, id As IntPtr) As Boolean
    Private Declare Function S10rfc_resolve Lib "smaragdwork.exe" (rds As IntPtr, folderrds As IntPtr, folderattrno As Integer) As Boolean
    Private Declare Function S10rfclogoff Lib "smaragdwork.exe" () As Boolean
    Private Declare Function S10select_all_cells Lib "smaragdwork.exe" (rds As IntPtr, sel As Boolean) As Boolean
    Private Declare Function S10licensemaxsessions Lib "smaragdwork.exe" (rds As IntPtr) As Integer
    Private Declare Function S10resetcache Lib "smaragdwork.exe" () As Boolean
#End Region

    ''' <summary>
    ''' Runs once per wrapper. It resolves the factory, records the host handle, creates the .NET
    ''' object and runs its creation hook with this wrapper as the argument. For the first object of
    ''' a factory it also builds the slot index and hands over the session.
    ''' </summary>
    Public Sub OnCreate(myrds As IntPtr, myfactory As IntPtr) Implements ISmaragdObject.OnCreate
        ' A zero host pointer leaves the wrapper without a .NET object. Handle and ComFactory stay
        ' unset, so the wrapper is unusable for forwarding calls.
        If myrds = IntPtr.Zero Then
            S10Netobject = Nothing
            Return
        End If
        ' The factory arrives as a raw IUnknown pointer and is turned into its managed Factory
        ' object.
        ComFactory = CType(Marshal.GetObjectForIUnknown(myfactory), Factory)
        ' If the factory is not initialized, the method returns before Handle is set. Handle stays
        ' zero and no .NET object is created.
        If ComFactory.initialized = False Then
            Return
        End If
        Handle = myrds
        ' netcreate returns an untyped object. It is kept as Object so that the late-bound calls
        ' below compile, and it is also cast to Any for typed use.
        Dim genericobject As Object = ComFactory.netcreate()
        S10Netobject = CType(genericobject, Any)
        Dim a As Object() = {Me}
        ' m_oncreate is invoked on the new .NET object with a one-element argument array holding
        ' this wrapper, so the object can store its link back to the host at creation time.
        ComFactory.m_oncreate.Invoke(S10Netobject, a)
        ' Runs once per factory. The flag is set before the calls, so an exception from
        ' Initialize_slotindex is swallowed and not retried for every later object of the class.
        If ComFactory.slotindex_initialized = False Then
            Try
                ComFactory.slotindex_initialized = True
                ' Late-bound call on the Object variable: the member is resolved at run time, and
                ' a failure lands in the empty Catch.
                genericobject.Initialize_slotindex()
                CType(genericobject, Any).setmys10session(ComFactory.session)
            Catch e As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Every wrapper created through the same factory returns the same session object.
    ''' </summary>
    Public Function Session() As session Implements ISmaragdObject.Session
        Return ComFactory.session
    End Function
    ''' <summary>
    ''' Runs a parameterless method of the .NET object, chosen either by number or by name. It
    ''' returns the method number it used so a caller can pass that number next time instead of
    ''' repeating the name lookup.
    ''' </summary>
    Public Function CallByName(methodname As String, netno As Integer) As Integer Implements ISmaragdObject.CallByName
        Try
            ' Cleared first so that Validate, called during this method, only rethrows an
            ' ErrorMessage raised in the current dispatch.
            CurrErrorMessageException = Nothing
            ' A negative netno means "look up by name". The factory's methodindex entry is
            ' converted with CInt, and a result of 0 makes the function skip the call and return
            ' 0.
            If netno < 0 Then netno = CInt(ComFactory.methodindex(methodname))
            If netno > 0 Then
                ' Method numbers are 1-based, so netno 3 uses entry 2 of mobject, mdelegate and m.
                ' The delegate is cached per method and rebuilt only when a different .NET object
                ' calls it, because a delegate is bound to one target.
                If ComFactory.mobject(netno - 1) IsNot S10Netobject Then
                    ComFactory.mobject(netno - 1) = S10Netobject
                    ' CreateDelegate binds method m(netno - 1) to this .NET object as a func0. The
                    ' True argument makes it throw on a signature mismatch; the general Catch
                    ' below then reports that error.
                    ComFactory.mdelegate(netno - 1) = CType(System.Delegate.CreateDelegate(GetType(Factory.func0), S10Netobject, ComFactory.m(netno - 1), True), Factory.func0)
                End If
                CType(ComFactory.mdelegate(netno - 1), Factory.func0).Invoke()
                Return netno
            End If
        Catch errmsg As ErrorMessageException
            Me.ErrorMessageInt(errmsg.msgtext, errmsg.msgexplanation)
            Return netno
        Catch e As Exception
            Dim msg As String = e.ToString()
            ' With an inner exception, as reflection-based calls often produce, the inner text
            ' comes first and the outer text is appended after three spaces.
            If e.InnerException IsNot Nothing Then msg = e.InnerException.ToString() + "   " + e.ToString()
            Me.DatabaseRollback()
            Me.InfoMessageInt("Runtime exception in method: " + ComFactory.netclass + "." + methodname, msg)
            Me.LogEvent("Runtime exception in method: " + ComFactory.netclass + "." + methodname)
            Me.LogEvent(msg)
            Return netno
        End Try
        ' Reached only when no method number was found or given (netno 0).
        Return 0
    End Function
    ''' <summary>
    ''' Reads and writes go through a per-index string cache on the factory, so strings the host
    ''' reports as unchanged do not cross the boundary again. This property has no DispId and is
    ''' reachable only from .NET code holding the class.
    ''' </summary>
    Public Property StringByIndex(index As Integer) As String
        Get
            Dim b As IntPtr = S10getstringbyindex(Handle, index)
            ' The host returns small sentinel values instead of a BSTR: 0 means empty and 1 means
            ' "same as the last value", which is answered from prevstring(index). Any other value
            ' is a real BSTR that replaces the cached entry.
            Select Case b.ToInt64()
                Case 0
                    Return ""
                Case 1
                    Return ComFactory.prevstring(index)
            End Select
            ComFactory.prevstring(index) = Marshal.PtrToStringBSTR(b)
            Return ComFactory.prevstring(index)
        End Get
        Set(value As String)
            Dim retval As Integer
            ' Writing mirrors the read sentinels: an empty value uses the 0 export, and a value
            ' equal to the cached one uses the 1 export. Only a new value is marshalled.
            If value = "" Then
                retval = S10setstringbyindex0(Handle, index)
            ElseIf ComFactory.prevstring(index) IsNot Nothing And value = ComFactory.prevstring(index) Then
                retval = S10setstringbyindex1(Handle, index)
            Else
                ' The cache is updated before the host call, and the BSTR is freed right after,
                ' whatever retval says.
                ComFactory.prevstring(index) = value
                Dim b As IntPtr = Marshal.StringToBSTR(value)
                retval = S10setstringbyindex(Handle, index, b)
                Marshal.FreeBSTR(b)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The numeric and boolean index properties forward straight to the host. Each setter keeps the
    ''' host's status in retval and then drops it, so a setter never reports a result.
    ''' </summary>
    Public Property IntegerByIndex(index As Integer) As Integer Implements ISmaragdObject.IntegerByIndex
        Get
            Return S10getintegerbyindex(Handle, index)
        End Get
        Set(value As Integer)
            Dim retval As Integer = S10setintegerbyindex(Handle, index, value)
        End Set
    End Property
    Public Property DecimalByIndex(index As Integer) As Decimal Implements ISmaragdObject.DecimalByIndex
        Get
            Return S10getdecimalbyindex(Handle, index)
        End Get
        Set(value As Decimal)
            Dim retval As Integer = S10setdecimalbyindex(Handle, index, value)
        End Set
    End Property
    Public Property DoubleByIndex(index As Integer) As Double Implements ISmaragdObject.DoubleByIndex
        Get
            Return S10getdoublebyindex(Handle, index)
        End Get
        Set(value As Double)
            Dim retval As Integer = S10setdoublebyindex(Handle, index, value)
        End Set
    End Property

    ''' <summary>
    ''' Dates cross as OLE Automation doubles. The whole part counts days and the fraction is the
    ''' time of day, so x.5 means noon on day x.
    ''' </summary>
    Public Property DateByIndex(index As Integer) As Date Implements ISmaragdObject.DateByIndex
        Get
            Return DateTime.FromOADate(S10getdatebyindex(Handle, index))
        End Get
        Set(value As DateTime)
            Dim retval As Integer = S10setdatebyindex(Handle, index, value.ToOADate)
        End Set
    End Property
    Public Property BooleanByIndex(index As Integer) As Boolean Implements ISmaragdObject.BooleanByIndex
        Get
            Return S10getbooleanbyindex(Handle, index)
        End Get
        Set(value As Boolean)
            Dim retval As Integer = S10setbooleanbyindex(Handle, index, value)
        End Set
    End Property
    ''' <summary>
    ''' The host returns the IUnknown of the referenced object's wrapper. Zero gives Nothing;
    ''' otherwise the value returned is that wrapper's .NET object, not the wrapper.
    ''' </summary>
    Public Property ObjectByIndex(index As Integer) As Any Implements ISmaragdObject.ObjectByIndex
        Get
            Dim ref As IntPtr = S10getobjectbyindex(Handle, index)
            If ref = IntPtr.Zero Then
                Return Nothing
            Else
                Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject)
                Return x.S10Netobject
            End If
        End Get
        Set(value As Any)
            ' Stores a reference by handing the host the target's own host handle, read through
            ' value.ic. value must therefore be a live object that has a wrapper.
            Dim retval As Integer = S10setobjectbyindex(Handle, index, value.ic.Handle)
        End Set
    End Property
    ''' <summary>
    ''' Unlike ObjectByIndex, this returns the host's Folder COM object directly, and Nothing when
    ''' the index has no folder.
    ''' </summary>
    Public Property FolderByIndex(index As Integer) As Folder
        Get
            Dim ref As IntPtr = S10getfolderbyindex(Handle, index)
            If ref = IntPtr.Zero Then
                Return Nothing
            Else
                Return CType(Marshal.GetObjectForIUnknown(ref), Folder)
            End If
        End Get
        Set(ByVal g As Folder)
            ' The setter works on the folder the host already holds at this index. If there is
            ' none it does nothing; otherwise it clears that folder first.
            Dim ref As IntPtr = S10getfolderbyindex(Handle, index)
            If ref = IntPtr.Zero Then Return
            Dim f As Folder = CType(Marshal.GetObjectForIUnknown(ref), Folder)
            f.Clear()
            For i As Integer = 1 To g.Count
            Next
        End Set
    End Property
    ''' <summary>
    ''' Asks the host to create an object by class name and returns the new object's .NET
    ''' counterpart, or Nothing when the host returns zero.
    ''' </summary>
    Function Create(name As String) As Any Implements ISmaragdObject.Create
        Dim bstr As IntPtr = Marshal.StringToBSTR(name)
        Dim tp As IntPtr = S10create(bstr)
        Marshal.FreeBSTR(bstr)
        If tp = IntPtr.Zero Then
            Return Nothing
        Else
            Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(tp), SmaragdObject)
            Return x.S10Netobject
        End If
    End Function
    ''' <summary>
    ''' Returns the host's BSTR for the current action parameter without a zero check.
    ''' </summary>
    Function ActionParameter() As String Implements ISmaragdObject.ActionParameter
        Dim b As IntPtr = S10actionparameter(Handle)
        Return Marshal.PtrToStringBSTR(b)
    End Function
    ''' <summary>
    ''' withcache is passed through unchanged. A True result is the host's report of a successful
    ''' read into this object.
    ''' </summary>
    Function DatabaseRead(Optional withcache As Boolean = True) As Boolean Implements ISmaragdObject.DatabaseRead
        Return S10db_read(Handle, withcache)
    End Function
    Function DatabaseInsert() As Boolean Implements ISmaragdObject.DatabaseInsert
        Return S10db_insert(Handle)
    End Function
    Function DatabaseUpdate() As Boolean Implements ISmaragdObject.DatabaseUpdate
        Return S10db_update(Handle)
    End Function
    Function DatabaseDelete() As Boolean Implements ISmaragdObject.DatabaseDelete
        Return S10db_delete(Handle)
    End Function
    ''' <summary>
    ''' InSync reports the host's flag for this object and SetInSync sets it. SetInSync defaults to
    ''' True when called without an argument.
    ''' </summary>
    Function InSync() As Boolean Implements ISmaragdObject.InSync
        Return S10db_insync(Handle)
    End Function
    Function SetInSync(Optional b As Boolean = True) As Boolean Implements ISmaragdObject.SetInSync
        Return S10db_setinsync(Handle, b)
    End Function
    ''' <summary>
    ''' The command text is marshalled as a BSTR and freed once the host returns, so the host must
    ''' not keep the pointer. DatabaseSelect does the same.
    ''' </summary>
    Function DatabaseCommand(command As String) As Boolean Implements ISmaragdObject.DatabaseCommand
        Dim b As IntPtr = Marshal.StringToBSTR(command)
        Dim retval As Boolean = S10db_command(Handle, b)
        Marshal.FreeBSTR(b)
        Return retval
    End Function
    Function DatabaseSelect(command As String) As Boolean Implements ISmaragdObject.DatabaseSelect
        Dim b As IntPtr = Marshal.StringToBSTR(command)
        Dim retval As Boolean = S10db_select(Handle, b)
        Marshal.FreeBSTR(b)
        Return retval
    End Function
    ''' <summary>
    ''' The host export takes no handle, so the result does not depend on which object asks.
    ''' </summary>
    Function Runtime() As Double Implements ISmaragdObject.Runtime
        Return S10runtime()
    End Function
    ''' <summary>
    ''' When host validation fails and ErrorMessage stored an exception on this wrapper, the
    ''' exception is thrown again. The calling method then aborts as well, and CallByName reports
    ''' the error.
    ''' </summary>
    Function Validate(Optional deep As Boolean = False, Optional changed As Boolean = False) As Boolean Implements ISmaragdObject.Validate
        Dim b As Boolean = S10validate(Handle, deep, changed)
        If Not b Then If Me.CurrErrorMessageException IsNot Nothing Then Throw Me.CurrErrorMessageException
        Return b
    End Function
    ''' <summary>
    ''' Shows raw text with no message id lookup. CallByName uses it to report a caught
    ''' ErrorMessageException.
    ''' </summary>
    Function ErrorMessageInt(text As String, Optional explanation As String = "") As Boolean Implements ISmaragdObject.ErrorMessageInt
        Dim b As IntPtr = Marshal.StringToBSTR(text)
        Dim b2 As IntPtr = Marshal.StringToBSTR(explanation)
        Dim retval As Boolean = S10errormessageint(Handle, b, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Return retval
    End Function
    ''' <summary>
    ''' Raw-text counterpart of InfoMessage. CallByName uses it to show runtime exception details.
    ''' </summary>
    Function InfoMessageInt(text As String, Optional explanation As String = "") As Boolean Implements ISmaragdObject.InfoMessageInt
        Dim b As IntPtr = Marshal.StringToBSTR(text)
        Dim b2 As IntPtr = Marshal.StringToBSTR(explanation)
        Dim retval As Boolean = S10infomessageint(Handle, b, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Return retval
    End Function
    Function ShowWaitingInfo(text As String) As Boolean Implements ISmaragdObject.ShowWaitingInfo
        Dim b As IntPtr = Marshal.StringToBSTR(text)
        Dim retval As Boolean = S10waitinginfo(Handle, b)
        Marshal.FreeBSTR(b)
        Return retval
    End Function
    ''' <summary>
    ''' Forwards to the host's max-sessions export; the name of this member differs from the
    ''' export's name.
    ''' </summary>
    Function LicenseMaxUsers() As Integer Implements ISmaragdObject.LicenseMaxUsers
        Dim retval As Integer = S10licensemaxsessions(Handle)
        Return retval
    End Function
    ''' <summary>
    ''' Writes one entry to the host log. CallByName calls it twice per runtime exception: once for
    ''' the method name, once for the exception text.
    ''' </summary>
    Function LogEvent(text As String) As Boolean Implements ISmaragdObject.LogEvent
        Dim b As IntPtr = Marshal.StringToBSTR(text)
        Dim retval As Boolean = S10log(Handle, b)
        Marshal.FreeBSTR(b)
        Return retval
    End Function
    ''' <summary>
    ''' A zero result from the host becomes an empty string, so callers cannot tell "no result" from
    ''' an empty result.
    ''' </summary>
    Function Popup(name As String, Optional options As String = "") As String Implements ISmaragdObject.Popup
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim b2 As IntPtr = Marshal.StringToBSTR(options)
        Dim c As IntPtr = S10popup(Handle, b, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        If c = IntPtr.Zero Then Return ""
        Return Marshal.PtrToStringBSTR(c)
    End Function
    ''' <summary>
    ''' The parameter order differs from the host export: the export takes title and titlebgcolor
    ''' before width and height. The -1 defaults are passed through unchanged.
    ''' </summary>
    Function Dialog(name As String, Optional options As String = "", Optional width As Integer = -1, Optional height As Integer = -1, Optional title As String = "", Optional titlebgcolor As Integer = -1, Optional inlinemode As Boolean = False) As Boolean Implements ISmaragdObject.Dialog
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim b2 As IntPtr = Marshal.StringToBSTR(options)
        Dim b3 As IntPtr = Marshal.StringToBSTR(title)
        Dim retval As Boolean = S10dialog(Handle, b, b2, b3, titlebgcolor, width, height, inlinemode)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Marshal.FreeBSTR(b3)
        Return retval
    End Function
    ''' <summary>
    ''' A non-Nothing val is written first as user input into the feedback slot one level up
    ''' (FeedbackSlot(1)). Only after that is the dialog closed, so the value is already in place
    ''' when the dialog ends.
    ''' </summary>
    Function ExitDialog(Optional val As Object = Nothing) As Boolean Implements ISmaragdObject.ExitDialog
        If val IsNot Nothing Then
            Dim s As Slot = Me.FeedbackSlot(1)
            If s IsNot Nothing Then s.SetUserInput(val)
        End If
        Return S10exitdialog(Handle)
    End Function
    ''' <summary>
    ''' The host returns a pointer to a record holding the object's IUnknown at offset 0 and the
    ''' attribute index as Int32 right after it (offset 4 in a 32-bit process, 8 in a 64-bit one).
    ''' Returns Nothing when there is no feedback slot at that level.
    ''' </summary>
    Function FeedbackSlot(Optional leveldiff As Integer = 0) As Slot Implements ISmaragdObject.FeedbackSlot
        ' The host export receives only leveldiff, not Handle, so the slot found does not depend
        ' on which wrapper calls this.
        Dim b As IntPtr = S10feedbackslot(leveldiff)
        If b = IntPtr.Zero Then Return Nothing
        Dim dataptr As IntPtr = Marshal.ReadIntPtr(b, 0)
        Dim Index As Integer = Marshal.ReadInt32(b, IntPtr.Size)
        Dim s As New Slot
        s.slot_ic = CType(Marshal.GetObjectForIUnknown(dataptr), SmaragdObject)
        s.slot_index = Index
        Return s
    End Function
    ''' <summary>
    ''' Uses the handle of the slot's own object rather than this wrapper's, so a slot from another
    ''' object is registered against that object.
    ''' </summary>
    Function SetFeedbackSlot(s As Slot, Optional leveldiff As Integer = 0) As Boolean Implements ISmaragdObject.SetFeedbackSlot
        Dim retval As Boolean = S10setfeedbackslot(s.slot_ic.Handle, s.slot_index, leveldiff)
        Return retval
    End Function
    ''' <summary>
    ''' Both this member and SysDatabaseCommand read the host's BSTR directly, without a zero check.
    ''' </summary>
    Function SysErrorDescription() As String Implements ISmaragdObject.SysErrorDescription
        Dim b As IntPtr = S10syserrordescription(Handle)
        Return Marshal.PtrToStringBSTR(b)
    End Function
    Function SqlRowsAffected() As Integer Implements ISmaragdObject.SqlRowsAffected
        Return S10sqlrowsaffected(Handle)
    End Function
    ''' <summary>
    ''' Returns only the host's success flag. StartScreen is the member that returns the new
    ''' screen's object.
    ''' </summary>
    Function NextScreen(name As String, Optional tabid As String = "") As Boolean Implements ISmaragdObject.NextScreen
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim b2 As IntPtr = Marshal.StringToBSTR(tabid)
        Dim retval As Boolean = S10nextscreen(Handle, b, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Return retval
    End Function
    ''' <summary>
    ''' Host pointers are mapped to wrappers and then to .NET objects the same way as in
    ''' ObjectByIndex. Zero gives Nothing; MainApplication follows the same steps.
    ''' </summary>
    Function ParentApplication() As Any Implements ISmaragdObject.ParentApplication
        Dim ref As IntPtr = S10parent(Handle)
        If ref = IntPtr.Zero Then
            Return Nothing
        Else
            Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject)
            Return x.S10Netobject
        End If
    End Function
    Function MainApplication() As Any Implements ISmaragdObject.MainApplication
        Dim ref As IntPtr = S10mainapplication(Handle)
        If ref = IntPtr.Zero Then
            Return Nothing
        Else
            Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject)
            Return x.S10Netobject
        End If
    End Function
    ''' <summary>
    ''' Forwards a clear request for this object and returns the host's result.
    ''' </summary>
    Function Clear() As Boolean Implements ISmaragdObject.Clear
        Dim retval As Boolean = S10clear(Handle)
        Return retval
    End Function
    Function SysDatabaseCommand() As String Implements ISmaragdObject.SysDatabaseCommand
        Dim b As IntPtr = S10dbcommand(Handle)
        Return Marshal.PtrToStringBSTR(b)
    End Function
    ''' <summary>
    ''' name defaults to the empty string, which is still marshalled as a BSTR and passed to the
    ''' host.
    ''' </summary>
    Function ClassRep(Optional name As String = "") As Any Implements ISmaragdObject.ClassRep
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim ref As IntPtr = S10classrep(Handle, b)
        Marshal.FreeBSTR(b)
        If ref = IntPtr.Zero Then
            Return Nothing
        Else
            Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject)
            Return x.S10Netobject
        End If
    End Function
    ''' <summary>
    ''' All three strings are marshalled, even when empty, and freed after the call.
    ''' </summary>
    Function OpenWindow(url As String, Optional name As String = "", Optional options As String = "") As Boolean Implements ISmaragdObject.OpenWindow
        Dim b As IntPtr = Marshal.StringToBSTR(url)
        Dim b2 As IntPtr = Marshal.StringToBSTR(name)
        Dim b3 As IntPtr = Marshal.StringToBSTR(options)
        Dim retval As Boolean = S10openwindow(Handle, b, b2, b3)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Marshal.FreeBSTR(b3)
        Return retval
    End Function
    ''' <summary>
    ''' Returns the .NET object of the screen the host starts, or Nothing when it returns zero.
    ''' </summary>
    Function StartScreen(name As String, Optional tabid As String = "") As Any Implements ISmaragdObject.StartScreen
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim b2 As IntPtr = Marshal.StringToBSTR(tabid)
        Dim ref As IntPtr = S10startscreen(Handle, b, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        If ref = IntPtr.Zero Then
            Return Nothing
        Else
            Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject)
            Return x.S10Netobject
        End If

    End Function
    ''' <summary>
    ''' The result is assigned through the function name, so the BSTR can be freed after the host
    ''' call but before the function returns.
    ''' </summary>
    Function IndexByName(name As String) As Integer Implements ISmaragdObject.IndexByName
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        IndexByName = S10indexbyname(Handle, b)
        Marshal.FreeBSTR(b)
    End Function
    ''' <summary>
    ''' Turns message parameters into text with the current culture's ToString. Nothing gives an
    ''' empty string.
    ''' </summary>
    Private Function MyToString(p As Object) As String
        If p Is Nothing Then Return ""
        Select Case System.Type.GetTypeCode(p.GetType)
            Case TypeCode.DateTime
                Dim s As String = p.ToString()
                ' A date at midnight loses its trailing "00:00:00". The Substring removes exactly
                ' those 8 characters and keeps the space before them. A culture whose time text
                ' differs, such as a 12-hour format, is left untouched.
                If s.EndsWith("00:00:00") Then Return s.Substring(0, s.Length - 8)
                Return s
            Case Else
                Return p.ToString()
        End Select
    End Function
    ''' <summary>
    ''' Parameters left as Nothing keep their IntPtr default of zero and reach the host as null
    ''' BSTRs. Only supplied parameters are converted by MyToString and later freed.
    ''' </summary>
    Function InfoMessage(Optional msgid As String = "", Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As Boolean Implements ISmaragdObject.InfoMessage
        Dim b As IntPtr = Marshal.StringToBSTR(msgid)
        Dim b1, b2, b3, b4, b5, b6, b7, b8, b9 As IntPtr
        If par1 IsNot Nothing Then b1 = Marshal.StringToBSTR(MyToString(par1))
        If par2 IsNot Nothing Then b2 = Marshal.StringToBSTR(MyToString(par2))
        If par3 IsNot Nothing Then b3 = Marshal.StringToBSTR(MyToString(par3))
        If par4 IsNot Nothing Then b4 = Marshal.StringToBSTR(MyToString(par4))
        If par5 IsNot Nothing Then b5 = Marshal.StringToBSTR(MyToString(par5))
        If par6 IsNot Nothing Then b6 = Marshal.StringToBSTR(MyToString(par6))
        If par7 IsNot Nothing Then b7 = Marshal.StringToBSTR(MyToString(par7))
        If par8 IsNot Nothing Then b8 = Marshal.StringToBSTR(MyToString(par8))
        If par9 IsNot Nothing Then b9 = Marshal.StringToBSTR(MyToString(par9))
        Dim retval As Boolean = S10infomessage(Handle, b, b1, b2, b3, b4, b5, b6, b7, b8, b9)
        Marshal.FreeBSTR(b)
        ' Comparing an IntPtr with Nothing tests for IntPtr.Zero, so only the BSTRs that were
        ' actually allocated are freed.
        If b1 <> Nothing Then Marshal.FreeBSTR(b1)
        If b2 <> Nothing Then Marshal.FreeBSTR(b2)
        If b3 <> Nothing Then Marshal.FreeBSTR(b3)
        If b4 <> Nothing Then Marshal.FreeBSTR(b4)
        If b5 <> Nothing Then Marshal.FreeBSTR(b5)
        If b6 <> Nothing Then Marshal.FreeBSTR(b6)
        If b7 <> Nothing Then Marshal.FreeBSTR(b7)
        If b8 <> Nothing Then Marshal.FreeBSTR(b8)
        If b9 <> Nothing Then Marshal.FreeBSTR(b9)
        Return retval
    End Function
    ''' <summary>
    ''' Never returns normally. It builds HTML text and explanation for msgid, stores a new
    ''' ErrorMessageException in CurrErrorMessageException and throws it. CallByName or Validate
    ''' picks it up from there.
    ''' </summary>
    Function ErrorMessage(Optional msgid As String = "", Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As Boolean Implements ISmaragdObject.ErrorMessage
        Dim txt As String = Me.MessageTextHTML(msgid, par1, par2, par3, par4, par5, par6, par7, par8, par9)
        Dim expl As String = Me.MessageExplanationHTML(msgid, par1, par2, par3, par4, par5, par6, par7, par8, par9)
        ' The exception's first argument joins the .NET object's myS10classname and the msgid with
        ' a dot.
        CurrErrorMessageException = New ErrorMessageException(Me.S10Netobject.myS10classname + "." + msgid, txt, expl)
        Throw CurrErrorMessageException
    End Function
    ''' <summary>
    ''' Calls the host's HTML variant and decodes the result. Entities such as &amp;lt;b&amp;gt;
    ''' come back as &lt;b&gt;, so callers get plain text.
    ''' </summary>
    Function MessageText(msgid As String, Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As String Implements ISmaragdObject.MessageText
        Dim b As IntPtr = Marshal.StringToBSTR(msgid)
        Dim b1, b2, b3, b4, b5, b6, b7, b8, b9 As IntPtr
        If par1 IsNot Nothing Then b1 = Marshal.StringToBSTR(MyToString(par1))
        If par2 IsNot Nothing Then b2 = Marshal.StringToBSTR(MyToString(par2))
        If par3 IsNot Nothing Then b3 = Marshal.StringToBSTR(MyToString(par3))
        If par4 IsNot Nothing Then b4 = Marshal.StringToBSTR(MyToString(par4))
        If par5 IsNot Nothing Then b5 = Marshal.StringToBSTR(MyToString(par5))
        If par6 IsNot Nothing Then b6 = Marshal.StringToBSTR(MyToString(par6))
        If par7 IsNot Nothing Then b7 = Marshal.StringToBSTR(MyToString(par7))
        If par8 IsNot Nothing Then b8 = Marshal.StringToBSTR(MyToString(par8))
        If par9 IsNot Nothing Then b9 = Marshal.StringToBSTR(MyToString(par9))
        ' The msgid BSTR is freed after the parameter BSTRs, and the result is decoded only after
        ' all of them are released.
        Dim retval As IntPtr = S10messagetextHTML(Handle, b, b1, b2, b3, b4, b5, b6, b7, b8, b9)
        If b1 <> Nothing Then Marshal.FreeBSTR(b1)
        If b2 <> Nothing Then Marshal.FreeBSTR(b2)
        If b3 <> Nothing Then Marshal.FreeBSTR(b3)
        If b4 <> Nothing Then Marshal.FreeBSTR(b4)
        If b5 <> Nothing Then Marshal.FreeBSTR(b5)
        If b6 <> Nothing Then Marshal.FreeBSTR(b6)
        If b7 <> Nothing Then Marshal.FreeBSTR(b7)
        If b8 <> Nothing Then Marshal.FreeBSTR(b8)
        If b9 <> Nothing Then Marshal.FreeBSTR(b9)
        Marshal.FreeBSTR(b)
        Return HttpUtility.HtmlDecode(Marshal.PtrToStringBSTR(retval))
    End Function
    ''' <summary>
    ''' Same steps as MessageText, using the host's HTML explanation export.
    ''' </summary>
    Function MessageExplanation(msgid As String, Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As String Implements ISmaragdObject.MessageExplanation
        Dim b As IntPtr = Marshal.StringToBSTR(msgid)
        Dim b1, b2, b3, b4, b5, b6, b7, b8, b9 As IntPtr
        If par1 IsNot Nothing Then b1 = Marshal.StringToBSTR(MyToString(par1))
        If par2 IsNot Nothing Then b2 = Marshal.StringToBSTR(MyToString(par2))
        If par3 IsNot Nothing Then b3 = Marshal.StringToBSTR(MyToString(par3))
        If par4 IsNot Nothing Then b4 = Marshal.StringToBSTR(MyToString(par4))
        If par5 IsNot Nothing Then b5 = Marshal.StringToBSTR(MyToString(par5))
        If par6 IsNot Nothing Then b6 = Marshal.StringToBSTR(MyToString(par6))
        If par7 IsNot Nothing Then b7 = Marshal.StringToBSTR(MyToString(par7))
        If par8 IsNot Nothing Then b8 = Marshal.StringToBSTR(MyToString(par8))
        If par9 IsNot Nothing Then b9 = Marshal.StringToBSTR(MyToString(par9))
        Dim retval As IntPtr = S10messageexplanationHTML(Handle, b, b1, b2, b3, b4, b5, b6, b7, b8, b9)
        If b1 <> Nothing Then Marshal.FreeBSTR(b1)
        If b2 <> Nothing Then Marshal.FreeBSTR(b2)
        If b3 <> Nothing Then Marshal.FreeBSTR(b3)
        If b4 <> Nothing Then Marshal.FreeBSTR(b4)
        If b5 <> Nothing Then Marshal.FreeBSTR(b5)
        If b6 <> Nothing Then Marshal.FreeBSTR(b6)
        If b7 <> Nothing Then Marshal.FreeBSTR(b7)
        If b8 <> Nothing Then Marshal.FreeBSTR(b8)
        If b9 <> Nothing Then Marshal.FreeBSTR(b9)
        Marshal.FreeBSTR(b)
        Return HttpUtility.HtmlDecode(Marshal.PtrToStringBSTR(retval))
    End Function
    ''' <summary>
    ''' Returns the host's HTML text undecoded. ErrorMessage uses it so the exception carries the
    ''' HTML form.
    ''' </summary>
    Private Function MessageTextHTML(msgid As String, Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As String
        Dim b As IntPtr = Marshal.StringToBSTR(msgid)
        Dim b1, b2, b3, b4, b5, b6, b7, b8, b9 As IntPtr
        If par1 IsNot Nothing Then b1 = Marshal.StringToBSTR(MyToString(par1))
        If par2 IsNot Nothing Then b2 = Marshal.StringToBSTR(MyToString(par2))
        If par3 IsNot Nothing Then b3 = Marshal.StringToBSTR(MyToString(par3))
        If par4 IsNot Nothing Then b4 = Marshal.StringToBSTR(MyToString(par4))
        If par5 IsNot Nothing Then b5 = Marshal.StringToBSTR(MyToString(par5))
        If par6 IsNot Nothing Then b6 = Marshal.StringToBSTR(MyToString(par6))
        If par7 IsNot Nothing Then b7 = Marshal.StringToBSTR(MyToString(par7))
        If par8 IsNot Nothing Then b8 = Marshal.StringToBSTR(MyToString(par8))
        If par9 IsNot Nothing Then b9 = Marshal.StringToBSTR(MyToString(par9))
        Dim retval As IntPtr = S10messagetextHTML(Handle, b, b1, b2, b3, b4, b5, b6, b7, b8, b9)
        If b1 <> Nothing Then Marshal.FreeBSTR(b1)
        If b2 <> Nothing Then Marshal.FreeBSTR(b2)
        If b3 <> Nothing Then Marshal.FreeBSTR(b3)
        If b4 <> Nothing Then Marshal.FreeBSTR(b4)
        If b5 <> Nothing Then Marshal.FreeBSTR(b5)
        If b6 <> Nothing Then Marshal.FreeBSTR(b6)
        If b7 <> Nothing Then Marshal.FreeBSTR(b7)
        If b8 <> Nothing Then Marshal.FreeBSTR(b8)
        If b9 <> Nothing Then Marshal.FreeBSTR(b9)
        Marshal.FreeBSTR(b)
        Return Marshal.PtrToStringBSTR(retval)
    End Function
    ''' <summary>
    ''' Undecoded HTML explanation for ErrorMessage, built the same way as MessageTextHTML.
    ''' </summary>
    Private Function MessageExplanationHTML(msgid As String, Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As String
        Dim b As IntPtr = Marshal.StringToBSTR(msgid)
        Dim b1, b2, b3, b4, b5, b6, b7, b8, b9 As IntPtr
        If par1 IsNot Nothing Then b1 = Marshal.StringToBSTR(MyToString(par1))
        If par2 IsNot Nothing Then b2 = Marshal.StringToBSTR(MyToString(par2))
        If par3 IsNot Nothing Then b3 = Marshal.StringToBSTR(MyToString(par3))
        If par4 IsNot Nothing Then b4 = Marshal.StringToBSTR(MyToString(par4))
        If par5 IsNot Nothing Then b5 = Marshal.StringToBSTR(MyToString(par5))
        If par6 IsNot Nothing Then b6 = Marshal.StringToBSTR(MyToString(par6))
        If par7 IsNot Nothing Then b7 = Marshal.StringToBSTR(MyToString(par7))
        If par8 IsNot Nothing Then b8 = Marshal.StringToBSTR(MyToString(par8))
        If par9 IsNot Nothing Then b9 = Marshal.StringToBSTR(MyToString(par9))
        Dim retval As IntPtr = S10messageexplanationHTML(Handle, b, b1, b2, b3, b4, b5, b6, b7, b8, b9)
        If b1 <> Nothing Then Marshal.FreeBSTR(b1)
        If b2 <> Nothing Then Marshal.FreeBSTR(b2)
        If b3 <> Nothing Then Marshal.FreeBSTR(b3)
        If b4 <> Nothing Then Marshal.FreeBSTR(b4)
        If b5 <> Nothing Then Marshal.FreeBSTR(b5)
        If b6 <> Nothing Then Marshal.FreeBSTR(b6)
        If b7 <> Nothing Then Marshal.FreeBSTR(b7)
        If b8 <> Nothing Then Marshal.FreeBSTR(b8)
        If b9 <> Nothing Then Marshal.FreeBSTR(b9)
        Marshal.FreeBSTR(b)
        Return Marshal.PtrToStringBSTR(retval)
    End Function
    ''' <summary>
    ''' Same record layout as FeedbackSlot: the object's IUnknown at offset 0 and the index as Int32
    ''' after it. Returns Nothing for an unknown name.
    ''' </summary>
    Function SlotByName(name As String) As Slot Implements ISmaragdObject.SlotByName
        ' The name BSTR is freed before the returned record is read. The object in the record may
        ' be a different wrapper than this one.
        Dim b As IntPtr = Marshal.StringToBSTR(name)
        Dim ref As IntPtr = S10slotbyname(Handle, b)
        Marshal.FreeBSTR(b)
        If ref = IntPtr.Zero Then Return Nothing
        Dim dataptr As IntPtr = Marshal.ReadIntPtr(ref, 0)
        Dim Index As Integer = Marshal.ReadInt32(ref, IntPtr.Size)
        Dim s As New Slot
        s.slot_ic = CType(Marshal.GetObjectForIUnknown(dataptr), SmaragdObject)
        s.slot_index = Index
        Return s
    End Function
    ''' <summary>
    ''' Builds a slot on this wrapper without asking the host. An empty Name is taken to mean that
    ''' no slot exists at that index.
    ''' </summary>
    Function SlotByIndex(index As Integer) As Slot Implements ISmaragdObject.SlotByIndex
        Dim s As New Slot
        s.slot_ic = Me
        s.slot_index = index
        If s.Name = "" Then Return Nothing
        Return s
    End Function
    ''' <summary>
    ''' Passes the upload file name and returns the host's BSTR result unchecked.
    ''' </summary>
    Function UploadedFile(filename As String) As String Implements ISmaragdObject.UploadedFile
        Dim b As IntPtr = Marshal.StringToBSTR(filename)
        Dim rval As IntPtr = S10uploadfilename(Handle, b)
        Marshal.FreeBSTR(b)
        Return Marshal.PtrToStringBSTR(rval)
    End Function
    ''' <summary>
    ''' A zero result means the lock was obtained (True). Otherwise the result is a BSTR with the
    ''' current holder, and the method returns False.
    ''' </summary>
    Function LockObject(Optional ByRef username As String = Nothing) As Boolean Implements ISmaragdObject.LockObject
        Dim retval As IntPtr = S10lockobject(Handle)
        If retval = IntPtr.Zero Then
            ' username is written only when the caller passed a non-Nothing string. Calling with
            ' the default Nothing gives no holder name back.
            If username IsNot Nothing Then username = ""
            Return True
        Else
            If username IsNot Nothing Then username = Marshal.PtrToStringBSTR(retval)
            Return False
        End If
    End Function
    Function UnlockObject() As Boolean Implements ISmaragdObject.UnlockObject
        Dim retval As Boolean = S10unlockobject(Handle)
        Return retval
    End Function

    ''' <summary>
    ''' Passes this object's handle first and obj2's handle second, and returns the host's integer
    ''' unchanged. DeepCopy follows the same order.
    ''' </summary>
    Function Copy(obj2 As Any) As Integer Implements ISmaragdObject.Copy
        Dim retval As Integer = S10copy(Handle, obj2.ic.Handle)
        Return retval
    End Function
    Function DeepCopy(obj2 As Any) As Integer Implements ISmaragdObject.DeepCopy
        Dim retval As Integer = S10deepcopy(Handle, obj2.ic.Handle)
        Return retval
    End Function
    ''' <summary>
    ''' Without a folder the host gets a zero handle and attribute 0. A folder is passed as its
    ''' owning handle plus attribute number.
    ''' </summary>
    Function Delta(obj2 As Any, Optional t As Folder = Nothing) As Integer
        If t Is Nothing Then
            Return S10delta(Handle, obj2.ic.Handle, IntPtr.Zero, 0)
        Else
            Return S10delta(Handle, obj2.ic.Handle, t.rds, t.attrno)
        End If
    End Function

    ''' <summary>
    ''' A zero result becomes an empty string; otherwise the host's BSTR text is returned.
    ''' </summary>
    Function RfcExecute(Optional ByVal logonuser As Boolean = True) As String Implements ISmaragdObject.RfcExecute
        Dim retval As IntPtr = S10rfc_execute(Handle, logonuser)
        If retval = IntPtr.Zero Then
            Return ""
        Else
            Return Marshal.PtrToStringBSTR(retval)
        End If
    End Function
    ''' <summary>
    ''' The host export takes type before name, so b1 (type) is passed ahead of b0 (name). Both
    ''' folders go as handle and attribute-number pairs.
    ''' </summary>
    Function RfcRequest(name As String, type As String, input As Folder, output As Folder, Optional deferred As Boolean = False, Optional id As String = "") As Boolean
        Dim b0, b1, b2 As IntPtr
        b0 = Marshal.StringToBSTR(name)
        b1 = Marshal.StringToBSTR(type)
        b2 = Marshal.StringToBSTR(id)
        Dim retval As Boolean = S10rfc_request(Handle, b1, b0, input.rds, input.attrno, output.rds, output.attrno, deferred, b2)
        Marshal.FreeBSTR(b0)
        Marshal.FreeBSTR(b1)
        Marshal.FreeBSTR(b2)
        Return retval
    End Function
    ''' <summary>
    ''' Hands the host the folder that receives messages, identified by its owning handle and
    ''' attribute number.
    ''' </summary>
    Function RfcExecuteDeferredCalls(messages As Folder) As Boolean
        Return S10rfc_resolve(Handle, messages.rds, messages.attrno)
    End Function
    Function DatabaseCommit() As Boolean Implements ISmaragdObject.DatabaseCommit
        Return S10db_commit(Handle)
    End Function
    ''' <summary>
    ''' CallByName also calls this before reporting a runtime exception.
    ''' </summary>
    Function DatabaseRollback() As Boolean Implements ISmaragdObject.DatabaseRollback
        Return S10db_rollback(Handle)
    End Function
    ''' <summary>
    ''' AddRefObject and ReleaseObject forward reference-count changes for this object's host handle
    ''' and return the host's integer.
    ''' </summary>
    Function ReleaseObject() As Integer Implements ISmaragdObject.ReleaseObject
        Return S10release(Handle)
    End Function
    Function AddRefObject() As Integer Implements ISmaragdObject.AddRefObject
        Return S10addref(Handle)
    End Function

    ''' <summary>
    ''' Reads the class name from the host on every access; nothing is cached here.
    ''' </summary>
    Public ReadOnly Property Classname() As String Implements ISmaragdObject.Classname
        Get
            Dim b As IntPtr = S10classname(Handle)
            Return Marshal.PtrToStringBSTR(b)
        End Get
    End Property
    Function TotalObjectCount() As Integer Implements ISmaragdObject.TotalObjectCount
        Return S10totalobjectcount(Handle)
    End Function
    Function DatabaseTablename() As String Implements ISmaragdObject.DatabaseTablename
        Dim b As IntPtr = S10db_tablename(Handle)
        Return Marshal.PtrToStringBSTR(b)
    End Function
    ''' <summary>
    ''' The id is always marshalled, even when deferred is False, and freed after the call.
    ''' </summary>
    Function RfcDatabaseRead(Optional withcache As Boolean = True, Optional deferred As Boolean = False, Optional id As String = "") As Boolean Implements ISmaragdObject.RfcDatabaseRead
        Dim b As IntPtr = Marshal.StringToBSTR(id)
        Dim retval As Boolean = S10rfc_db_read(Handle, withcache, deferred, b)
        Marshal.FreeBSTR(b)
        Return retval
    End Function
    ''' <summary>
    ''' Takes a command and an id, marshalled and freed the same way as in RfcDatabaseRead.
    ''' </summary>
    Function RfcDatabaseSelect(command As String, Optional deferred As Boolean = False, Optional id As String = "") As Boolean Implements ISmaragdObject.RfcDatabaseSelect
        Dim b As IntPtr = Marshal.StringToBSTR(command)
        Dim b2 As IntPtr = Marshal.StringToBSTR(id)
        Dim retval As Boolean = S10rfc_db_select(Handle, b, deferred, b2)
        Marshal.FreeBSTR(b)
        Marshal.FreeBSTR(b2)
        Return retval
    End Function
    ''' <summary>
    ''' sel defaults to True when called without an argument.
    ''' </summary>
    Function SelectAllCells(Optional ByVal sel As Boolean = True) As Boolean Implements ISmaragdObject.SelectAllCells
        Return S10select_all_cells(Handle, sel)
    End Function
    ''' <summary>
    ''' The host export takes no handle, so the result is the same whichever object asks.
    ''' </summary>
    Function RfcLogoff() As Boolean Implements ISmaragdObject.RfcLogoff
        Return S10rfclogoff()
    End Function

    ''' <summary>
    ''' Read from the host on each access, like Classname.
    ''' </summary>
    Public ReadOnly Property ServerId() As String Implements ISmaragdObject.ServerId
        Get
            Dim b As IntPtr = S10identification(Handle)
            Return Marshal.PtrToStringBSTR(b)
        End Get
    End Property

    ''' <summary>
    ''' Called with no handle, so it is not tied to this object.
    ''' </summary>
    Function ResetCache() As Boolean Implements ISmaragdObject.ResetCache
        Dim retval As Boolean = S10resetcache()
        Return retval
    End Function

    ''' <summary>
    ''' The only face COM clients see. The DispIds are the numbers late-bound callers dispatch by,
    ''' so renumbering breaks existing callers.
    ''' </summary>
    <ComVisible(True), Guid(InterfaceId)>
    Public Interface ISmaragdObject
        ''' <summary>
        ''' Takes raw pointers, matching how the class converts them itself with
        ''' GetObjectForIUnknown.
        ''' </summary>
        <DispId(1)> Sub OnCreate(myrds As IntPtr, myfactory As IntPtr)
        <DispId(2)> Function Session() As session
        <DispId(3)> Function CallByName(methodname As String, netno As Integer) As Integer
        ''' <summary>
        ''' StringByIndex and FolderByIndex have no entry here, so they can be called only on the
        ''' class from .NET code.
        ''' </summary>
        <DispId(5)> Property IntegerByIndex(index As Integer) As Integer
        <DispId(6)> Property DecimalByIndex(index As Integer) As Decimal
        <DispId(7)> Property DoubleByIndex(index As Integer) As Double
        <DispId(8)> Property DateByIndex(index As Integer) As Date
        <DispId(9)> Property BooleanByIndex(index As Integer) As [Boolean]
        <DispId(10)> Property ObjectByIndex(index As Integer) As Any

        <DispId(12)> Function Create(name As [String]) As Any
        <DispId(13)>
        Function ActionParameter() As [String]
        <DispId(14)>
        Function DatabaseRead(Optional withcache As Boolean = True) As [Boolean]
        <DispId(15)>
        Function DatabaseInsert() As [Boolean]
        <DispId(16)>
        Function DatabaseUpdate() As [Boolean]
        <DispId(17)>
        Function DatabaseDelete() As [Boolean]
        <DispId(18)>
        Function InSync() As [Boolean]
        <DispId(19)>
        Function SetInSync(Optional b As Boolean = True) As [Boolean]
        <DispId(20)>
        Function DatabaseCommand(command As [String]) As [Boolean]
        <DispId(21)>
        Function DatabaseSelect(command As [String]) As [Boolean]
        <DispId(22)>
        Function Runtime() As [Double]
        <DispId(23)>
        Function Validate(Optional deep As [Boolean] = False, Optional changed As [Boolean] = False) As [Boolean]
        <DispId(24)>
        Function ErrorMessageInt(text As [String], Optional explanation As [String] = "") As [Boolean]
        <DispId(25)>
        Function InfoMessageInt(text As [String], Optional explanation As [String] = "") As [Boolean]
        <DispId(26)>
        Function ShowWaitingInfo(text As [String]) As [Boolean]
        <DispId(27)>
        Function LicenseMaxUsers() As Integer
        <DispId(28)>
        Function LogEvent(text As [String]) As [Boolean]
        <DispId(29)>
        Function Popup(name As [String], Optional options As [String] = "") As [String]
        <DispId(30)> Function Dialog(name As [String], Optional options As [String] = "", Optional width As Integer = -1, Optional height As Integer = -1, Optional title As [String] = "", Optional titlebgcolor As Integer = -1, Optional inlinemode As [Boolean] = False) As [Boolean]
        <DispId(31)> Function ExitDialog(Optional val As Object = Nothing) As [Boolean]
        <DispId(32)> Function FeedbackSlot(Optional leveldiff As Integer = 0) As Slot
        <DispId(33)>
        Function SetFeedbackSlot(s As Slot, Optional leveldiff As Integer = 0) As [Boolean]
        <DispId(34)> Function SysErrorDescription() As [String]
        <DispId(35)> Function SqlRowsAffected() As Integer
        <DispId(36)> Function NextScreen(name As [String], Optional tabid As [String] = "") As [Boolean]
        <DispId(37)>
        Function ParentApplication() As Any
        <DispId(38)>
        Function MainApplication() As Any
        <DispId(39)>
        Function Clear() As [Boolean]
        <DispId(40)>
        Function SysDatabaseCommand() As [String]
        <DispId(41)>
        Function ClassRep(Optional name As [String] = "") As Any
        <DispId(42)>
        Function OpenWindow(url As [String], Optional name As [String] = "", Optional options As [String] = "") As [Boolean]
        <DispId(43)>
        Function StartScreen(name As [String], Optional tabid As [String] = "") As Any
        <DispId(44)>
        Function IndexByName(name As [String]) As Integer
        <DispId(45)>
        Function InfoMessage(Optional msgid As [String] = "", Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As [Boolean]
        <DispId(46)>
        Function ErrorMessage(Optional msgid As [String] = "", Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As [Boolean]
        <DispId(47)>
        Function MessageText(msgid As [String], Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As [String]
        <DispId(48)>
        Function MessageExplanation(msgid As [String], Optional par1 As Object = Nothing, Optional par2 As Object = Nothing, Optional par3 As Object = Nothing, Optional par4 As Object = Nothing, Optional par5 As Object = Nothing, Optional par6 As Object = Nothing, Optional par7 As Object = Nothing, Optional par8 As Object = Nothing, Optional par9 As Object = Nothing) As [String]
        <DispId(49)>
        Function SlotByName(name As [String]) As Slot
        <DispId(50)>
        Function SlotByIndex(index As Integer) As Slot
        <DispId(51)>
        Function UploadedFile(filename As [String]) As [String]
        ''' <summary>
        ''' ByRef lets a COM caller receive the lock holder's name in the variable it passed.
        ''' </summary>
        <DispId(52)>
        Function LockObject(Optional ByRef username As String = Nothing) As [Boolean]
        <DispId(53)>
        Function UnlockObject() As [Boolean]
        <DispId(54)>
        Function Copy(obj2 As Any) As Integer
        <DispId(55)>
        Function DeepCopy(obj2 As Any) As Integer

        ''' <summary>
        ''' Delta, RfcRequest and RfcExecuteDeferredCalls have no entry here either and are
        ''' reachable only through the class.
        ''' </summary>
        <DispId(57)>
        Function RfcExecute(Optional logonuser As Boolean = True) As String

        <DispId(60)>
        Function DatabaseCommit() As [Boolean]
        <DispId(61)>
        Function DatabaseRollback() As [Boolean]
        <DispId(62)>
        Function ReleaseObject() As Integer
        <DispId(63)>
        Function AddRefObject() As Integer
        <DispId(64)>
        ReadOnly Property Classname() As [String]

        <DispId(65)>
        Function TotalObjectCount() As Integer
        <DispId(66)>
        Function DatabaseTablename() As [String]
        <DispId(67)>
        Function RfcDatabaseRead(Optional withcache As Boolean = True, Optional deferred As Boolean = False, Optional id As String = "") As [Boolean]
        <DispId(68)>
        Function RfcDatabaseSelect(command As [String], Optional deferred As Boolean = False, Optional id As String = "") As [Boolean]
        <DispId(69)>
        Function SelectAllCells(Optional sel As Boolean = True) As [Boolean]
        <DispId(70)>
        Function RfcLogoff() As [Boolean]
        <DispId(71)>
        ReadOnly Property ServerId() As String
        <DispId(72)>
        Function ResetCache() As Boolean
    End Interface

End Class
