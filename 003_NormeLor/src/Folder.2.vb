' Wraps a native folder, reached through the rds and attrno pair stored by OnCreate, as a list of
' Any items that .NET and COM callers can use. Each member forwards to an S10folder_ function with
' that pair. String arguments are marshaled to BSTRs that are freed once the call returns.
' Returned interface pointers are wrapped through obj into an Any, or become Nothing when the
' pointer is zero. IndexOf, Contains and Remove scan by reference through the Item getter.
' ToString and FromString write the plain slots of every item as delimited text and load that text
' back.
Imports System.Runtime.InteropServices
Imports System.Text

<ComClass("0bbb6fed-8148-4776-9cb8-1326517d850d", "adcca760-36ec-4ccc-9f2e-8fc4d32368e1", "6ec60459-6d87-4cf9-b80d-435a0a2a84c3")> _
Public Class Folder
    Implements IList(Of Any)
    ''' <summary>
    ''' Native handle passed as the first argument of every S10folder_ call; it stays IntPtr.Zero
    ''' until OnCreate runs.
    ''' </summary>
    Private rds As IntPtr
    Private attrno As Integer
    ''' <summary>
    ''' Private Use Area characters are unlikely to occur in slot values, so they can separate lines
    ''' and fields in the text written by ToString.
    ''' </summary>
    Private DELIMITER_LINE As Char = ChrW(&HE000) ' Private Use Area
    Private DELIMITER_FIELD As Char = ChrW(&HE001) ' Private Use Area

    ''' <summary>
    ''' Must run before any other member, because every member uses rds and attrno.
    ''' </summary>
    Sub OnCreate(ByVal myrds As IntPtr, ByVal myattrno As Integer)
        rds = myrds
        attrno = myattrno
    End Sub

    Public ReadOnly Property Count() As Integer Implements IList(Of Any).Count
        Get
            Return S10folder_size(rds, attrno)
        End Get
    End Property

    Public ReadOnly Property SelectedIndex() As Integer
        Get
            Return S10folder_selectedindex(rds, attrno)
        End Get
    End Property

    Public ReadOnly Property SelectedAttribute() As String
        Get
            ' A zero pointer becomes an empty string rather than Nothing.
            Dim objptr As IntPtr
            Dim s As String
            objptr = S10folder_selectedattribute(rds, attrno)
            If objptr = IntPtr.Zero Then
                s = ""
            Else
                s = Marshal.PtrToStringBSTR(objptr)
            End If
            Return s
        End Get
    End Property

    Public Function DatabaseSelect(Optional ByVal statement As String = Nothing) As Integer
        ' A Nothing statement is passed as IntPtr.Zero instead of an allocated BSTR, and only an
        ' allocated BSTR is freed afterwards.
        Dim statementptr As IntPtr = IntPtr.Zero
        Dim s As Integer
        If statement IsNot Nothing Then statementptr = Marshal.StringToBSTR(statement)
        s = S10folder_db_select(rds, attrno, statementptr)
        If statementptr <> IntPtr.Zero Then Marshal.FreeBSTR(statementptr)
        Return s
    End Function

    Public Function DatabaseAddSelect(Optional ByVal statement As String = Nothing) As Integer
        Dim statementptr As IntPtr = IntPtr.Zero
        Dim s As Integer
        If statement IsNot Nothing Then statementptr = Marshal.StringToBSTR(statement)
        s = S10folder_db_selectappend(rds, attrno, statementptr)
        If statementptr <> IntPtr.Zero Then Marshal.FreeBSTR(statementptr)
        Return s
    End Function

    Public Function DatabaseInsert() As Integer
        Return S10folder_db_insert(rds, attrno)
    End Function

    Public Function DatabaseDelete() As Integer
        Return S10folder_db_delete(rds, attrno)
    End Function

    ''' <summary>
    ''' Both counts are passed ByRef, so the native call can write the inserted and updated row
    ''' counts back to the caller's variables.
    ''' </summary>
    Public Function DatabaseUpdate(Optional ByRef inserted_rows As Integer = Nothing, Optional ByRef updated_rows As Integer = Nothing) As Integer
        Return S10folder_db_update(rds, attrno, inserted_rows, updated_rows)
    End Function

    Public Function Sort(ByVal options As String) As Integer
        Dim optionsptr As IntPtr
        Dim state As Integer
        ' The BSTR exists only for the length of the native call and is freed before the status is
        ' returned.
        optionsptr = Marshal.StringToBSTR(options)
        state = S10folder_sort(rds, attrno, optionsptr)
        Marshal.FreeBSTR(optionsptr)
        Return state
    End Function

    Public Function AddNew() As Any
        Dim objptr As IntPtr
        ' Returns Nothing when the native call yields a zero pointer; otherwise the pointer is
        ' wrapped as obj and its S10Netobject is returned.
        objptr = S10folder_appendnewitem(rds, attrno)
        If objptr = IntPtr.Zero Then
            Return Nothing
        Else
            Return (DirectCast(Marshal.GetTypedObjectForIUnknown(objptr, GetType(obj)), obj).S10Netobject)
        End If
    End Function

    Public Function InsertNew(Optional ByVal index As Integer = Nothing) As Any
        Dim objptr As IntPtr
        objptr = S10folder_insertnewitem(rds, attrno, index)
        If objptr = IntPtr.Zero Then
            Return Nothing
        Else
            Return (DirectCast(Marshal.GetTypedObjectForIUnknown(objptr, GetType(obj)), obj).S10Netobject)
        End If
    End Function

    Function GetReferences(ByVal obj As Any) As Integer
        Return S10folder_getreferences(rds, attrno, obj.ic.rds)
    End Function

    Public Function SystemSessionInfo(Optional ByVal systemname As String = "") As Integer
        Dim systemnameptr As IntPtr
        Dim state As Integer
        systemnameptr = Marshal.StringToBSTR(systemname)
        ' The four System methods differ only in the code passed here: 1 for session info, 2 to
        ' reset the counter, 3 to cancel sessions and 4 for the log.
        state = S10folder_system(rds, attrno, systemnameptr, 1)
        Marshal.FreeBSTR(systemnameptr)
        Return state
    End Function

    Public Function SystemResetCounter(Optional ByVal systemname As String = "") As Integer
        Dim systemnameptr As IntPtr
        Dim state As Integer
        systemnameptr = Marshal.StringToBSTR(systemname)
        state = S10folder_system(rds, attrno, systemnameptr, 2)
        Marshal.FreeBSTR(systemnameptr)
        Return state
    End Function

    Public Function SystemCancelSessions(Optional ByVal systemname As String = "") As Integer
        Dim systemnameptr As IntPtr
        Dim state As Integer
        systemnameptr = Marshal.StringToBSTR(systemname)
        state = S10folder_system(rds, attrno, systemnameptr, 3)
        Marshal.FreeBSTR(systemnameptr)
        Return state
    End Function

    Public Function SystemLog(Optional ByVal systemname As String = "") As Integer
        Dim systemnameptr As IntPtr
        Dim state As Integer
        systemnameptr = Marshal.StringToBSTR(systemname)
        state = S10folder_system(rds, attrno, systemnameptr, 4)
        Marshal.FreeBSTR(systemnameptr)
        Return state
    End Function

    ''' <summary>
    ''' The list always reports itself as writable, since adding, inserting and removing are all
    ''' forwarded to the native folder.
    ''' </summary>
    Public ReadOnly Property IsReadOnly() As Boolean Implements IList(Of Any).IsReadOnly
        Get
            Return False
        End Get
    End Property

    Default Public Property Item(ByVal index As Integer) As Any Implements IList(Of Any).Item
        Get
            Dim objptr As IntPtr
            objptr = S10folder_getitem(rds, attrno, index)
            If objptr = IntPtr.Zero Then
                Return Nothing
            Else
                Return (DirectCast(Marshal.GetTypedObjectForIUnknown(objptr, GetType(obj)), obj).S10Netobject)
            End If
        End Get
        Set(ByVal value As Any)
            Dim ptr As System.IntPtr
            ' GetIUnknownForObject adds a reference to the returned pointer, and the Release after
            ' the native call balances it.
            ptr = System.Runtime.InteropServices.Marshal.GetIUnknownForObject(value)
            S10folder_setitem(rds, attrno, index, ptr)
            System.Runtime.InteropServices.Marshal.Release(ptr)
        End Set
    End Property

    Sub Add(ByVal objnew As Any) Implements IList(Of Any).Add, _Folder.Add
        ' Passes the item's own ic.rds handle, not a COM pointer as the Item setter does.
        S10folder_appenditem(rds, attrno, objnew.ic.rds)
    End Sub

    Sub Clear() Implements IList(Of Any).Clear, _Folder.Clear
        S10folder_clear(rds, attrno)
    End Sub

    Function Contains(ByVal obj As Any) As Boolean Implements IList(Of Any).Contains, _Folder.Contains
        Return (IndexOf(obj) > -1)
    End Function

    Function IndexOf(ByVal obj As Any) As Integer Implements IList(Of Any).IndexOf, _Folder.IndexOf
        ' Linear scan that compares with Is, so a match needs the very object returned by the
        ' indexer, not an equal one.
        For index As Integer = 0 To Count - 1
            If Me(index) Is obj Then Return index
        Next
        Return -1
    End Function

    Sub Insert(ByVal index As Integer, ByVal objnew As Any) Implements IList(Of Any).Insert, _Folder.Insert
        S10folder_insertitem(rds, attrno, index, objnew.ic.rds)
    End Sub

    Function Remove(ByVal obj As Any) As Boolean Implements IList(Of Any).Remove, _Folder.Remove
        For index As Integer = 0 To Count - 1
            ' Removes only the first match and reports whether the native removal returned
            ' nonzero; when nothing matches it returns False.
            If Me(index) Is obj Then Return (S10folder_removeitem(rds, attrno, index) <> 0)
        Next
        Return False
    End Function

    Sub RemoveAt(ByVal index As Integer) Implements IList(Of Any).RemoveAt, _Folder.RemoveAt
        S10folder_removeitem(rds, attrno, index)
    End Sub

    Sub CopyTo(ByVal array() As Any, ByVal index As Integer) Implements IList(Of Any).CopyTo, _Folder.CopyTo
        Dim a(-1) As Any
        Dim C As Integer
        C = Count()
        ' With Count 0 this gives a(-1), an empty array, so an empty folder copies nothing.
        ' Array.CopyTo throws if the destination is too small.
        ReDim a(C - 1)
        For I As Integer = 0 To C - 1
            a(I) = Item(I)
        Next
        a.CopyTo(array, index)
    End Sub

    Function GetEnumerator() As System.Collections.IEnumerator Implements IList(Of Any).GetEnumerator, _Folder.GetEnumerator
        Return New folderEnumerator(Me)
    End Function

    Function GetEnumeratorAny() As System.Collections.Generic.IEnumerator(Of Any) Implements System.Collections.Generic.IEnumerable(Of Any).GetEnumerator, _Folder.GetEnumeratorAny
        Return New folderEnumeratorAny(Me)
    End Function

    Public Function RfcDatabaseSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = Nothing, Optional ByVal deferred As Boolean = Nothing, Optional ByVal id As String = "") As Integer
        Dim statementptr As IntPtr = IntPtr.Zero
        Dim s As Integer
        Dim idptr As IntPtr = Marshal.StringToBSTR(id)
        If statement IsNot Nothing Then statementptr = Marshal.StringToBSTR(statement)
        s = S10folder_rfc_db_select(rds, attrno, statementptr, maxrows, deferred, idptr)
        If statementptr <> IntPtr.Zero Then Marshal.FreeBSTR(statementptr)
        Marshal.FreeBSTR(idptr)
        Return s
    End Function

    Public Function RfcDatabaseAddSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = Nothing, Optional ByVal deferred As Boolean = Nothing, Optional ByVal id As String = "") As Integer
        Dim statementptr As IntPtr = IntPtr.Zero
        Dim s As Integer
        Dim idptr As IntPtr = Marshal.StringToBSTR(id)
        If statement IsNot Nothing Then statementptr = Marshal.StringToBSTR(statement)
        s = S10folder_rfc_db_selectappend(rds, attrno, statementptr, maxrows, deferred, idptr)
        If statementptr <> IntPtr.Zero Then Marshal.FreeBSTR(statementptr)
        Marshal.FreeBSTR(idptr)
        Return s
    End Function

    Public Function RfcDatabaseRead() As Integer
        Return S10folder_rfc_db_read(rds, attrno)
    End Function

    Public Overrides Function ToString() As String
        ' The text starts with a hash of the plain slot names of the first item. Each item then
        ' adds DELIMITER_LINE followed by its plain slot values separated by DELIMITER_FIELD. An
        ' empty folder yields an empty string.
        Dim sb As StringBuilder = New StringBuilder(32000)
        Dim slot As Slot
        Dim i As Integer
        For Each entry As Any In Me
            If sb.Length = 0 Then
                Dim fields As StringBuilder = New StringBuilder()
                i = 1
                ' Slots are read from index 1 upward until SlotByIndex returns Nothing, which sets
                ' i to 0 and ends the loop.
                Do Until i <= 0
                    slot = entry.ic.SlotByIndex(i)
                    If slot Is Nothing Then
                        i = 0
                    Else
                        ' Slots of type Object or Folder are left out, both here and in the value
                        ' loop, so the header and the values cover the same slots.
                        If slot.Type <> "Object" And slot.Type <> "Folder" Then fields.Append(slot.Name)
                        i += 1
                    End If
                Loop
                sb.Append(fields.ToString().GetHashCode().ToString())
            End If
            sb.Append(CStr(DELIMITER_LINE))
            Dim firstfield As Boolean = True
            i = 1
            Do Until i <= 0
                slot = entry.ic.SlotByIndex(i)
                If slot Is Nothing Then
                    i = 0
                Else
                    If slot.Type <> "Object" And slot.Type <> "Folder" Then
                        If Not firstfield Then sb.Append(CStr(DELIMITER_FIELD))
                        firstfield = False
                        ' A null slot adds nothing between its delimiters, so FromString reads it
                        ' back as an empty field and sets it to null again; an empty string value
                        ' is likewise restored as null.
                        If slot.IsNull = False Then sb.Append(slot.Value.ToString)
                    End If
                    i += 1
                End If
            Loop
        Next
        Return sb.ToString()
    End Function

    Public Function FromString(ByVal s As String) As Boolean
        Dim lines As String()
        Dim slot As Slot
        Dim linenr As Boolean = False
        Dim headerline As String
        Dim first As Object
        Dim fields As String()
        Dim i, n As Integer
        ' Element 0 is the text before the first line delimiter, the header, and each later
        ' element holds one item. For an empty input, Split returns one empty element, so the
        ' folder is only cleared and True is returned.
        lines = s.Split(DELIMITER_LINE)
        headerline = ""
        first = True
        ' Existing items are removed before loading, so the folder ends up holding only the parsed
        ' rows.
        Me.Clear()
        For Each line As String In lines
            If headerline = "" Then
                headerline = line
            Else
                ' Each data line appends a fresh item through AddNew and then fills its slots.
                Dim obj As Any = Me.AddNew
                If first Then
                    first = False
                    Dim names As New StringBuilder()
                    i = 1
                    Do Until i <= 0
                        slot = obj.ic.SlotByIndex(i)
                        If slot Is Nothing Then
                            i = 0
                        Else
                            If slot.Type <> "Object" And slot.Type <> "Folder" Then names.Append(slot.Name)
                            i += 1
                        End If
                    Loop
                    If linenr Then
                        If headerline <> names.ToString().GetHashCode().ToString() Then Return False
                    End If
                End If
                fields = line.Split(DELIMITER_FIELD)
                i = 1
                n = 1
                ' i counts fields and n counts slots, because Object and Folder slots take no
                ' field. Example with slots Name, Parent (Object) and Qty, and the line "A",
                ' delimiter, "": n=1 sets Name to "A" and i becomes 2; n=2 skips Parent; n=3 finds
                ' "" and sets Qty null; i becomes 3, which is more than 2 fields, so the loop
                ' ends.
                Do Until i <= 0 OrElse i > fields.Length
                    slot = obj.ic.SlotByIndex(n)
                    If slot Is Nothing Then
                        i = 0
                    Else
                        If slot.Type <> "Object" And slot.Type <> "Folder" Then
                            If fields(i - 1) = "" Then
                                slot.SetNull()
                            Else
                                slot.Value = fields(i - 1)
                            End If
                            i += 1
                        End If
                        n += 1
                    End If
                Loop
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Follows the same zero-pointer and wrapping rule as AddNew and the Item getter.
    ''' </summary>
    Public Function [ClassRep]() As Any
        Dim objptr As IntPtr
        objptr = S10folder_classrep(rds, attrno)
        If objptr = IntPtr.Zero Then
            Return Nothing
        Else
            Return (DirectCast(Marshal.GetTypedObjectForIUnknown(objptr, GetType(obj)), obj).S10Netobject)
        End If
    End Function
End Class
