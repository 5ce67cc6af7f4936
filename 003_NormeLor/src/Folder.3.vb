' Wraps one folder of a native object, identified by the handle rds and the slot number attrno.
' Each member passes that pair to an S10folder_ routine, turning strings into BSTRs that are freed
' after the call. Returned interface pointers are wrapped as obj, and the Any from its
' S10Netobject property is handed back. The generic list members are built on Count, Item and
' those routines. ToString and FromString move the plain slot values of every entry to and from
' delimited text, headed by a hash of the slot names.
Imports System.Runtime.InteropServices
Imports System.Text

<ComClass("0bbb6fed-8148-4776-9cb8-1326517d850d", "adcca760-36ec-4ccc-9f2e-8fc4d32368e1", "6ec60459-6d87-4cf9-b80d-435a0a2a84c3")> _
Public Class Folder
    Implements IList(Of Any)


    '--------------------------------------------------------------------------------------------------------------------------------------------------
    '
    '   Class Folder
    '
    '--------------------------------------------------------------------------------------------------------------------------------------------------

    '   internal data

    Private rds As IntPtr                                       'handle object in ic
    Private attrno As Integer                                   'folder's slot number

    '   Callback

    Public Sub OnCreate(ByVal myrds As IntPtr, ByVal myattrno As Integer)
        ' Every other member reads rds and attrno, so OnCreate must run first; until then they
        ' hold IntPtr.Zero and 0.
        rds = myrds
        attrno = myattrno
    End Sub

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    '
    '   Interface _Folder
    '
    '--------------------------------------------------------------------------------------------------------------------------------------------------

    '   Runtime-API attributes & Methods

    Public ReadOnly Property Count As Integer Implements ICollection(Of Any).Count
        Get
            ' Count asks the native side on each read and caches nothing, so the loops in IndexOf,
            ' Remove and CopyTo see the size at the moment they start.
            Count = S10folder_size(rds, attrno)
        End Get
    End Property

    Public ReadOnly Property SelectedIndex As Integer
        Get
            SelectedIndex = S10folder_selectedindex(rds, attrno)
        End Get
    End Property

    Public ReadOnly Property SelectedAttribute As String
        Get
            Dim pbstr As IntPtr
            pbstr = S10folder_selectedattribute(rds, attrno)
            ' A zero pointer becomes an empty string, so callers get "" rather than Nothing when
            ' no attribute is selected.
            If pbstr = 0 Then
                SelectedAttribute = ""
            Else
                SelectedAttribute = Marshal.PtrToStringBSTR(pbstr)
            End If
        End Get
    End Property

    Public Function DatabaseSelect(Optional ByVal statement As String = Nothing) As Integer
        Dim pbstrstatement As IntPtr
        pbstrstatement = IntPtr.Zero
        ' An omitted statement goes out as IntPtr.Zero, while an empty string still gets a BSTR.
        ' The free at the end repeats the same test, so only an allocated string is released.
        If statement IsNot Nothing Then pbstrstatement = Marshal.StringToBSTR(statement)
        DatabaseSelect = S10folder_db_select(rds, attrno, pbstrstatement)
        If pbstrstatement <> IntPtr.Zero Then Marshal.FreeBSTR(pbstrstatement)
    End Function

    Public Function DatabaseAddSelect(Optional ByVal statement As String = Nothing) As Integer
        Dim pbstrstatement As IntPtr
        pbstrstatement = IntPtr.Zero
        If statement IsNot Nothing Then pbstrstatement = Marshal.StringToBSTR(statement)
        ' Follows DatabaseSelect step for step, but calls the append routine.
        DatabaseAddSelect = S10folder_db_selectappend(rds, attrno, pbstrstatement)
        If pbstrstatement <> IntPtr.Zero Then Marshal.FreeBSTR(pbstrstatement)
    End Function

    Public Function DatabaseInsert() As Integer
        DatabaseInsert = S10folder_db_insert(rds, attrno)
    End Function

    Public Function DatabaseDelete() As Integer
        DatabaseDelete = S10folder_db_delete(rds, attrno)
    End Function

    Public Function DatabaseUpdate(Optional ByRef inserted_rows As Integer = 0, Optional ByRef updated_rows As Integer = 0) As Integer
        ' The two ByRef counters are passed on to the native call together with the handle.
        ' Callers that want the counts pass their own variables; others can omit them.
        DatabaseUpdate = S10folder_db_update(rds, attrno, inserted_rows, updated_rows)
    End Function

    Public Function Sort(ByVal options As String) As Integer
        Dim pbstr As IntPtr
        ' Unlike the select methods, options is always converted and always freed, with no test
        ' for Nothing.
        pbstr = Marshal.StringToBSTR(options)
        Sort = S10folder_sort(rds, attrno, pbstr)
        Marshal.FreeBSTR(pbstr)
    End Function

    '   Added in version 10.16

    Public Function AddNew() As Any
        Dim rdsnew As IntPtr
        Dim objnew As obj
        ' A zero pointer means no item was created, and the caller gets Nothing.
        rdsnew = S10folder_appendnewitem(rds, attrno)
        If rdsnew = 0 Then
            AddNew = Nothing
            Exit Function
        End If
        ' The raw interface pointer is wrapped as obj, and its S10Netobject is what the caller
        ' receives.
        objnew = Marshal.GetTypedObjectForIUnknown(rdsnew, GetType(obj))
        AddNew = objnew.S10Netobject
    End Function

    Public Function InsertNew(Optional ByVal index As Integer = 0) As Any
        Dim rdsnew As IntPtr
        Dim objnew As obj
        ' With index omitted, the new item is requested at position 0.
        rdsnew = S10folder_insertnewitem(rds, attrno, index)
        If rdsnew = 0 Then
            InsertNew = Nothing
            Exit Function
        End If
        objnew = Marshal.GetTypedObjectForIUnknown(rdsnew, GetType(obj))
        InsertNew = objnew.S10Netobject
    End Function

    '   Added in version 10.17

    Public Function GetReferences(ByVal obj As Any) As Integer
        ' The argument's own handle, reached through obj.ic.rds, is sent, not a COM pointer to the
        ' argument.
        GetReferences = S10folder_getreferences(rds, attrno, obj.ic.rds)
    End Function

    '   Added in version 10.18

    Public Function SystemSessionInfo(Optional ByVal systemname As String = "") As Integer
        Dim pbstr As IntPtr
        pbstr = Marshal.StringToBSTR(systemname)
        ' All four System methods call S10folder_system and differ only in the trailing code: 1
        ' here, 2 to reset counters, 3 to cancel sessions and 4 for the log. The default "" still
        ' allocates a BSTR, which is freed after the call.
        SystemSessionInfo = S10folder_system(rds, attrno, pbstr, 1)
        Marshal.FreeBSTR(pbstr)
    End Function

    Public Function SystemResetCounter(Optional ByVal systemname As String = "") As Integer
        Dim pbstr As IntPtr
        pbstr = Marshal.StringToBSTR(systemname)
        SystemResetCounter = S10folder_system(rds, attrno, pbstr, 2)
        Marshal.FreeBSTR(pbstr)
    End Function

    Public Function SystemCancelSessions(Optional ByVal systemname As String = "") As Integer
        Dim pbstr As IntPtr
        pbstr = Marshal.StringToBSTR(systemname)
        SystemCancelSessions = S10folder_system(rds, attrno, pbstr, 3)
        Marshal.FreeBSTR(pbstr)
    End Function

    Public Function SystemLog(Optional ByVal systemname As String = "") As Integer
        Dim pbstr As IntPtr
        pbstr = Marshal.StringToBSTR(systemname)
        SystemLog = S10folder_system(rds, attrno, pbstr, 4)
        Marshal.FreeBSTR(pbstr)
    End Function

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    '
    '   Interface IList(Of Any)
    '
    '--------------------------------------------------------------------------------------------------------------------------------------------------

    '   Interface ICollection(Of Any)

    Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of Any).IsReadOnly
        Get
            ' The folder always reports itself as writable, so callers may use Add, Insert, Remove
            ' and Clear.
            IsReadOnly = False
        End Get
    End Property

    '   Interface IList(Of Any) & IEnumerable(Of Any)

    Default Public Property Item(ByVal index As Integer) As Any Implements IList(Of Any).Item
        Get
            Dim rdsitem As IntPtr
            Dim objitem As obj
            ' Works like AddNew: a zero pointer yields Nothing, and anything else is wrapped and
            ' returned through S10Netobject.
            rdsitem = S10folder_getitem(rds, attrno, index)
            If rdsitem = 0 Then
                Item = Nothing
                Exit Property
            End If
            objitem = Marshal.GetTypedObjectForIUnknown(rdsitem, GetType(obj))
            Item = objitem.S10Netobject
        End Get
        Set(ByVal value As Any)
            Dim punk As IntPtr
            Dim ret As Integer
            ' GetIUnknownForObject takes a reference for the call, and the Release below gives it
            ' back. Unlike Add and Insert, the setter passes the value's IUnknown rather than its
            ' ic.rds handle. The native status stays in ret.
            punk = Marshal.GetIUnknownForObject(value)
            ret = S10folder_setitem(rds, attrno, index, punk)
            Marshal.Release(punk)
        End Set
    End Property

    '   Interface ICollection(Of Any) & Interface _Folder

    Public Sub Add(ByVal objnew As Any) Implements ICollection(Of Any).Add
        ' The native return value is discarded, so Add gives no sign of success or failure.
        S10folder_appenditem(rds, attrno, objnew.ic.rds)
    End Sub

    '   Interface ICollection(Of Any) & IList(Of Any) & Interface _Folder

    Public Sub Clear() Implements ICollection(Of Any).Clear
        S10folder_clear(rds, attrno)
    End Sub

    '   Interface ICollection(Of Any) & IList(Of Any) & Interface _Folder

    Public Function Contains(ByVal obj As Any) As Boolean Implements ICollection(Of Any).Contains
        ' Found means IndexOf did not return -1, so Contains uses the same reference test as
        ' IndexOf.
        Contains = IndexOf(obj) > -1
    End Function

    '   Interface IList(Of Any) & Interface _Folder

    Public Function IndexOf(ByVal obj As Any) As Integer Implements IList(Of Any).IndexOf
        Dim n As Integer
        Dim i As Integer
        ' Items match by reference (Is), so obj is found only if Item(i) yields that very
        ' instance. Each probe is a native getitem call, up to Count calls per lookup. An empty
        ' folder returns -1 at once.
        n = Count
        For i = 0 To n - 1
            If Item(i) Is obj Then
                IndexOf = i
                Exit Function
            End If
        Next i
        IndexOf = -1
    End Function

    '   Interface IList(Of Any) & Interface _Folder

    Public Sub Insert(ByVal index As Integer, ByVal objnew As Any) Implements IList(Of Any).Insert
        ' Passes the new object's handle, like Add, and ignores the native result.
        S10folder_insertitem(rds, attrno, index, objnew.ic.rds)
    End Sub

    '   Interface ICollection(Of Any) & IList(Of Any) & Interface _Folder

    Public Function Remove(ByVal obj As Any) As Boolean Implements ICollection(Of Any).Remove
        Dim n As Integer
        Dim i As Integer
        n = Count
        For i = 0 To n - 1
            If Item(i) Is obj Then
                ' Only the first matching position is removed. The result is True only when the
                ' native routine returns nonzero, and False when obj was not found at all.
                Remove = S10folder_removeitem(rds, attrno, i) <> 0
                Exit Function
            End If
        Next i
        Remove = False
    End Function

    '   Interface IList(Of Any) & Interface _Folder

    Public Sub RemoveAt(ByVal index As Integer) Implements IList(Of Any).RemoveAt
        ' The native result is ignored, so RemoveAt cannot report a bad index.
        S10folder_removeitem(rds, attrno, index)
    End Sub

    '   Interface ICollection(Of Any) & Interface _Folder

    Public Sub CopyTo(ByVal array() As Any, ByVal index As Integer) Implements ICollection(Of Any).CopyTo
        Dim a() As Any
        Dim n As Integer
        Dim i As Integer

        '   Copy Folder into array

        ReDim a(-1)
        ' The folder is first copied into a temporary array of Count items. Array.CopyTo then
        ' places them starting at index and throws if the target is too small. With Count 3 and
        ' index 2, target positions 2 to 4 are filled. An empty folder gives a zero-length array
        ' and copies nothing.
        n = Count
        ReDim a(n - 1)
        For i = 0 To n - 1
            a(i) = Item(i)
        Next i

        '   Copy array into array

        a.CopyTo(array, index)
    End Sub

    '   Interface IEnumerable & Interface _Folder

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        ' The non-generic enumerator is handed this folder itself.
        Return New folderEnumerator(Me)
    End Function

    '   Interface IEnumerable(Of Any) & IList(Of Any)

    Public Function GetEnumeratorAny() As IEnumerator(Of Any) Implements IEnumerable(Of Any).GetEnumerator
        ' Has a different name from GetEnumerator but implements the generic IEnumerable(Of
        ' Any).GetEnumerator, again receiving this folder.
        Return New folderEnumeratorAny(Me)
    End Function

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    '
    '   Interface _RFC
    '
    '--------------------------------------------------------------------------------------------------------------------------------------------------

    Public Function RfcDatabaseSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = 0, Optional ByVal deferred As Boolean = False, Optional ByVal id As String = "") As Integer
        Dim pbstrstatement As IntPtr
        Dim pbstrid As IntPtr

        pbstrstatement = IntPtr.Zero
        ' The id is always converted and freed unconditionally, because its default is "" rather
        ' than Nothing. The statement follows the conditional scheme of DatabaseSelect.
        pbstrid = Marshal.StringToBSTR(id)

        If statement IsNot Nothing Then pbstrstatement = Marshal.StringToBSTR(statement)

        ' maxrows and deferred are passed through unchanged. The default 0 and False are sent as
        ' they are.
        RfcDatabaseSelect = S10folder_rfc_db_select(rds, attrno, pbstrstatement, maxrows, deferred, pbstrid)

        If pbstrstatement <> IntPtr.Zero Then Marshal.FreeBSTR(pbstrstatement)
        Marshal.FreeBSTR(pbstrid)
    End Function

    Public Function RfcDatabaseAddSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = 0, Optional ByVal deferred As Boolean = False, Optional ByVal id As String = "") As Integer
        Dim pbstrstatement As IntPtr
        Dim pbstrid As IntPtr

        pbstrstatement = IntPtr.Zero
        pbstrid = Marshal.StringToBSTR(id)

        If statement IsNot Nothing Then pbstrstatement = Marshal.StringToBSTR(statement)

        ' Matches RfcDatabaseSelect but calls the append routine; the BSTR handling is the same.
        RfcDatabaseAddSelect = S10folder_rfc_db_selectappend(rds, attrno, pbstrstatement, maxrows, deferred, pbstrid)

        If pbstrstatement <> IntPtr.Zero Then Marshal.FreeBSTR(pbstrstatement)
        Marshal.FreeBSTR(pbstrid)
    End Function

    Public Function RfcDatabaseRead() As Integer
        ' Only the handle pair is passed; no strings are allocated.
        RfcDatabaseRead = S10folder_rfc_db_read(rds, attrno)
    End Function

    '--------------------------------------------------------------------------------------------------------------------------------------------------
    '
    '   export values
    '
    '--------------------------------------------------------------------------------------------------------------------------------------------------

    Private DELIMITER_LINE As Char = ChrW(&HE000)
    ''' <summary>
    ''' The line delimiter is written before each entry, and the field delimiter between the values
    ''' within one entry.
    ''' </summary>
    Private DELIMITER_FIELD As Char = ChrW(&HE001)

    Public Overrides Function ToString() As String
        ' The capacity of 32000 only pre-sizes the buffer; longer output still grows it.
        Dim s As New StringBuilder(32000)

        Dim entry As Any
        For Each entry In Me

            'first line is a hash key of all fields of referenced folder
            If s.Length = 0 Then
                Dim sf As New StringBuilder

                Dim i As Integer = 1
                While i > 0
                    Dim field As Slot
                    ' Slots are read from index 1 upward until SlotByIndex returns Nothing. Slots
                    ' of type Object or Folder are skipped.
                    field = entry.ic.SlotByIndex(i)

                    If field Is Nothing Then
                        i = 0
                    Else
                        If Not field.Type = "Object" And Not field.Type = "Folder" Then
                            sf.Append(field.Name)
                        End If

                        i = i + 1
                    End If
                End While

                s.Append(sf.ToString.GetHashCode.ToString())
            End If

            s.Append(CStr(DELIMITER_LINE))

            Dim j As Integer = 1
            Dim firstfield As Boolean = True
            While j > 0
                Dim field As Slot
                field = entry.ic.SlotByIndex(j)

                If field Is Nothing Then
                    j = 0
                Else
                    If Not field.Type = "Object" And Not field.Type = "Folder" Then
                        ' The separator is written before every exported slot except the first
                        ' exported one. Three exported slots give a, sep, b, sep, c.
                        If Not firstfield Then
                            s.Append(CStr(DELIMITER_FIELD))
                        End If
                        firstfield = False
                        ' A null slot writes nothing between delimiters, so on reading it cannot
                        ' be told apart from an empty value; FromString turns both into null.
                        If Not field.IsNull Then
                            s.Append(field.Value.ToString)
                        End If
                    End If

                    j = j + 1
                End If
            End While
        Next

        ToString = s.ToString
    End Function

    Public Function FromString(ByVal s As String) As Boolean

        ' After the split, the first element is the header key, and each later element is one
        ' entry.
        Dim lines() As String = s.Split(DELIMITER_LINE)
        Dim key As String = ""
        Dim checkkey As Object = True

        ' Clear runs before any parsing, so the previous entries are gone even when False is
        ' returned later.
        Clear()

        For Each line As String In lines
            If key = "" Then
                key = line
            Else
                Dim entry As Any = AddNew()
                ' The header is checked only against the first new entry. It rebuilds the name
                ' hash the same way ToString does, and a mismatch stops the load with False.
                If checkkey Then
                    checkkey = False
                    Dim sf As New StringBuilder

                    Dim i As Integer = 1
                    While i > 0
                        Dim field As Slot
                        field = entry.ic.SlotByIndex(i)

                        If field Is Nothing Then
                            i = 0
                        Else
                            If Not field.Type = "Object" And Not field.Type = "Folder" Then
                                sf.Append(field.Name)
                            End If

                            i = i + 1
                        End If
                    End While

                    If Not (key = sf.ToString.GetHashCode.ToString()) Then
                        Return False
                    End If

                End If
                ' j counts values and k counts slots, both from 1. k advances over every slot, but
                ' j advances only over plain ones, so Object and Folder slots use up no value.
                ' With slots Text, Object, Number and values x and 5, slot 1 gets x, slot 2 is
                ' skipped and slot 3 gets 5. The loop ends when either the values or the slots run
                ' out.
                Dim fieldvalues() As String = line.Split(DELIMITER_FIELD)
                Dim j As Integer = 1
                Dim k As Integer = 1
                While j > 0 AndAlso j <= fieldvalues.Length
                    Dim field As Slot
                    field = entry.ic.SlotByIndex(k)

                    If field Is Nothing Then
                        j = 0
                    Else
                        If Not field.Type = "Object" And Not field.Type = "Folder" Then
                            ' An empty value sets the slot to null instead of assigning "".
                            If fieldvalues(j - 1) = "" Then
                                field.SetNull()
                            Else
                                field.Value = fieldvalues(j - 1)
                            End If

                            j = j + 1
                        End If

                        k = k + 1
                    End If
                End While
            End If
        Next

        Return True
    End Function

    Public Function ClassRep() As Any
        Dim rdsnew As IntPtr
        Dim objnew As obj
        ' Follows the same pattern as AddNew: a zero pointer returns Nothing, and anything else is
        ' wrapped as obj and returned through S10Netobject.
        rdsnew = S10folder_classrep(rds, attrno)
        If rdsnew = 0 Then
            ClassRep = Nothing
            Exit Function
        End If
        objnew = Marshal.GetTypedObjectForIUnknown(rdsnew, GetType(obj))
        ClassRep = objnew.S10Netobject
    End Function

End Class
