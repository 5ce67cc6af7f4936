' Wraps one folder of native code, identified by the pair rds and attrno, as a COM-visible
' IList(Of Any). Most members forward to S10folder_* calls with that pair, so OnCreate must run
' before anything else. Strings going out are marshalled as BSTRs and freed after the call. COM
' pointers coming back are cast to SmaragdObject and unwrapped through S10Netobject. ToString and
' FromString turn the items' scalar slots into delimited text headed by a hash of the slot names,
' and rebuild the items from that text.
Imports System.Text
Imports System.Runtime.InteropServices

<ComClass("0bbb6fed-8148-4776-9cb8-1326517d850d", "adcca760-36ec-4ccc-9f2e-8fc4d32368e1", "6ec60459-6d87-4cf9-b80d-435a0a2a84c3")>
Public Class Folder
    Implements IList(Of Any)

#Region "Variables"

    ''' <summary>
    ''' Handle passed unchanged to every native folder call together with attrno; only OnCreate
    ''' assigns it.
    ''' </summary>
    Friend rds As IntPtr  'por valor
    Friend attrno As Integer

    ''' <summary>
    ''' Line and field separators for ToString and FromString, taken from the Unicode private-use
    ''' range; slot values are written without any escaping.
    ''' </summary>
    Dim DELIMITER_LINE As Char = ChrW(&HE000)
    Dim DELIMITER_FIELD As Char = ChrW(&HE001)

#End Region

#Region "Construct - Destroy"

    ''' <summary>
    ''' Binds this wrapper to a native folder; until it runs, rds is zero and attrno is 0 for every
    ''' call.
    ''' </summary>
    Public Sub OnCreate(ByVal myrds As IntPtr, ByVal myattrno As Integer)
        rds = myrds
        attrno = myattrno
    End Sub

#End Region

    Public ReadOnly Property Count As Integer Implements IList(Of Any).Count
        Get
            ' Queried from native code on each access; loops in this class read it once because a
            ' VB For evaluates its bound only at the start.
            Return S10folder_size(rds, attrno)
        End Get
    End Property

#Region "Si esta en modo dialogo"

    Public ReadOnly Property SelectedIndex() As Integer
        Get
            Return S10folder_selectedindex(rds, attrno)
        End Get
    End Property

    Public ReadOnly Property SelectedAttribute() As String
        Get
            Dim pbstring As IntPtr = S10folder_selectedattribute(rds, attrno)
            ' A zero pointer comes back as "" rather than Nothing, so callers see no selection and
            ' an empty attribute the same way.
            If pbstring = CType(0, IntPtr) Then Return ""
            Return Marshal.PtrToStringBSTR(pbstring)
        End Get
    End Property

#End Region

#Region "Database methods"

    ''' <summary>
    ''' Nothing sends a zero pointer, while "" is still marshalled as a real BSTR; the BSTR is freed
    ''' only when one was allocated.
    ''' </summary>
    Public Function DatabaseSelect(Optional ByVal statement As String = Nothing) As Integer
        Dim pbstring As IntPtr = CType(0, IntPtr)
        If statement IsNot Nothing Then
            pbstring = Marshal.StringToBSTR(statement)
        End If
        Dim ret As Integer = S10folder_db_select(rds, attrno, pbstring)
        If pbstring <> CType(0, IntPtr) Then Marshal.FreeBSTR(pbstring)
        Return ret
    End Function

    ''' <summary>
    ''' Same marshalling and freeing as DatabaseSelect, but calls the append variant of the native
    ''' select.
    ''' </summary>
    Public Function DatabaseAddSelect(Optional ByVal statement As String = Nothing) As Integer
        Dim pbstring As IntPtr = CType(0, IntPtr)
        If statement IsNot Nothing Then pbstring = Marshal.StringToBSTR(statement)

        Dim ret As Integer = S10folder_db_selectappend(rds, attrno, pbstring)

        If pbstring <> CType(0, IntPtr) Then Marshal.FreeBSTR(pbstring)

        Return ret
    End Function

    Public Function DatabaseInsert() As Integer
        Return S10folder_db_insert(rds, attrno)
    End Function

    Public Function DatabaseDelete() As Integer
        Return S10folder_db_delete(rds, attrno)
    End Function

    ''' <summary>
    ''' Both counts are written back through ByRef; when omitted, the native side gets 0 for each.
    ''' </summary>
    Public Function DatabaseUpdate(Optional ByRef inserted_rows As Integer = Nothing, Optional ByRef updated_rows As Integer = Nothing) As Integer
        Return S10folder_db_update(rds, attrno, inserted_rows, updated_rows)
    End Function

#End Region

#Region "Sort method"

    Public Function Sort(ByVal options As String) As Integer
        Dim pbstring As IntPtr
        pbstring = Marshal.StringToBSTR(options)
        Dim ret As Integer = S10folder_sort(rds, attrno, pbstring)
        Marshal.FreeBSTR(pbstring)
        Return ret
    End Function

#End Region

#Region "AddNew InsertNew"

    ''' <summary>
    ''' A zero pointer yields Nothing; otherwise the COM object is cast to SmaragdObject and its
    ''' .NET wrapper is returned, the same unwrapping that InsertNew, the Item getter and ClassRep
    ''' use.
    ''' </summary>
    Public Function AddNew() As Any
        Dim punk As IntPtr
        punk = S10folder_appendnewitem(rds, attrno)
        If punk = CType(0, IntPtr) Then Return Nothing
        Dim instance As SmaragdObject = CType(Marshal.GetObjectForIUnknown(punk), SmaragdObject)
        Return instance.S10Netobject
    End Function

    ''' <summary>
    ''' index defaults to 0 and is passed straight to the native insert.
    ''' </summary>
    Public Function InsertNew(Optional ByVal index As Integer = 0) As Any
        Dim pbstring As IntPtr

        pbstring = S10folder_insertnewitem(rds, attrno, index)

        If pbstring = CType(0, IntPtr) Then Return Nothing

        Dim instance As SmaragdObject = CType(Marshal.GetObjectForIUnknown(pbstring), SmaragdObject)

        Return instance.S10Netobject

    End Function

#End Region

#Region "Method GetReferences"

    Public Function GetReferences(ByVal obj As Any) As Integer
        ' obj must not be Nothing, since its ic.Handle is read before the call.
        Return S10folder_getreferences(rds, attrno, obj.ic.Handle)
    End Function

#End Region

#Region "Method System"

    'Return: S10session_id 
    Public Function SystemSessionInfo(Optional ByVal systemname As String = "") As Integer
        Dim pbstring As IntPtr

        pbstring = Marshal.StringToBSTR(systemname)

        ' The last argument selects the operation, here 1, and 2, 3 and 4 in the three methods
        ' below; systemname defaults to "", which is still marshalled as a BSTR.
        Dim ret As Integer = S10folder_system(rds, attrno, pbstring, 1)

        Marshal.FreeBSTR(pbstring)

        Return ret
    End Function

    Public Function SystemResetCounter(Optional ByVal systemname As String = "") As Integer
        Dim pbstring As IntPtr

        pbstring = Marshal.StringToBSTR(systemname)
        Dim ret As Integer = S10folder_system(rds, attrno, pbstring, 2)

        Marshal.FreeBSTR(pbstring)

        Return ret
    End Function

    Public Function SystemCancelSessions(Optional ByVal systemname As String = "") As Integer
        Dim pbstring As IntPtr

        pbstring = Marshal.StringToBSTR(systemname)

        Dim ret As Integer = S10folder_system(rds, attrno, pbstring, 3)

        Marshal.FreeBSTR(pbstring)

        Return ret
    End Function

    Public Function SystemLog(Optional ByVal systemname As String = "") As Integer
        Dim pbstring As IntPtr

        pbstring = Marshal.StringToBSTR(systemname)

        Dim ret As Integer = S10folder_system(rds, attrno, pbstring, 4)

        Marshal.FreeBSTR(pbstring)

        Return ret
    End Function

#End Region

#Region "Propiedad IsReadOnly"

    ReadOnly Property IsReadOnly() As Boolean Implements IList(Of Any).IsReadOnly
        Get
            ' Always False, so IList callers may add, insert and remove.
            Return False
        End Get
    End Property

#End Region

#Region "Métodos para iterar carpeta"

    Default Public Property Item(ByVal index As Integer) As Any Implements IList(Of Any).Item
        Get
            Dim pbstring As IntPtr

            ' Each read fetches the item afresh from native code; a zero pointer is returned as
            ' Nothing.
            pbstring = S10folder_getitem(rds, attrno, index)
            If pbstring = CType(0, IntPtr) Then Return Nothing
            Dim instance As SmaragdObject = CType(System.Runtime.InteropServices.Marshal.GetObjectForIUnknown(pbstring), SmaragdObject)
            Return instance.S10Netobject
        End Get
        Set(ByVal value As Any)
            Dim ret As Integer
            Dim pbstring As IntPtr

            ' Unlike Add and Insert, this passes the IUnknown of the .NET value itself; Release
            ' drops the reference GetIUnknownForObject added, and ret is discarded.
            pbstring = System.Runtime.InteropServices.Marshal.GetIUnknownForObject(value)
            ret = S10folder_setitem(rds, attrno, index, pbstring)
            System.Runtime.InteropServices.Marshal.Release(pbstring)
        End Set
    End Property

    Public Sub Add(ByVal objnew As Any) Implements IList(Of Any).Add

        ' The native result is ignored; objnew must not be Nothing because its ic.Handle is read.
        S10folder_appenditem(rds, attrno, objnew.ic.Handle)

    End Sub

    Public Sub Clear() Implements IList(Of Any).Clear

        S10folder_clear(rds, attrno)

    End Sub

    Function Contains(ByVal obj As Any) As Boolean _
        Implements IList(Of Any).Contains

        ' Delegates to IndexOf, so it uses the same reference comparison and native reads.
        Return IndexOf(obj) > -1

    End Function

    Public Function IndexOf(ByVal obj As Any) As Integer Implements IList(Of Any).IndexOf

        Dim index As Integer

        For index = 0 To Count - 1
            ' Compares references with Is against the object returned by each Item read; the first
            ' match wins.
            If Me.Item(index) Is obj Then Return index
        Next

        'If the return value is negative => not found
        Return -1

    End Function

    Public Sub Insert(ByVal index As Integer, ByVal objnew As Any) _
        Implements IList(Of Any).Insert

        S10folder_insertitem(rds, attrno, index, objnew.ic.Handle)

    End Sub

    Public Function Remove(ByVal obj As Any) As Boolean Implements IList(Of Any).Remove

        Dim index As Integer

        For index = 0 To Count - 1
            If Me.Item(index) Is obj Then
                ' Only the first matching item is removed, and the native result is returned as
                ' the Boolean.
                Return S10folder_removeitem(rds, attrno, index)
            End If
        Next

        Return False

    End Function

    Public Sub RemoveAt(ByVal index As Integer) Implements IList(Of Any).RemoveAt

        S10folder_removeitem(rds, attrno, index)

    End Sub

    ''' <summary>
    ''' Snapshots every item into a temporary array before copying; for example, with Count 3 and
    ''' index 2, array(2) through array(4) are filled.
    ''' </summary>
    Public Sub CopyTo(ByVal array() As Any, ByVal index As Integer) Implements IList(Of Any).CopyTo

        Dim index2 As Integer
        Dim obj() As Any = {}
        Dim total As Integer = Count

        'No se puede hacer Redim Preserve obj(index+Me.count-1)

        'Create temporary array
        ReDim obj(0 To total - 1)

        'Add items to temporary array
        For index2 = 0 To total - 1
            obj(index2) = Me.Item(index2)
        Next

        'Copy items from temporary array to passed array at passed index
        obj.CopyTo(array, index)

    End Sub

    Public Function GetEnumerator() As _
        System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

        ' The non-generic and generic enumerators both wrap this folder.
        Return New folderEnumerator(Me)

    End Function

    Public Function GetEnumeratorAny() As _
        System.Collections.Generic.IEnumerator(Of Any) Implements System.Collections.Generic.IEnumerable(Of Any).GetEnumerator

        Return New folderEnumeratorAny(Me)

    End Function

#End Region

#Region "RFC methods"

    Public Function RfcDatabaseSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = 0, Optional ByVal deferred As Boolean = False, Optional ByVal id As String = "") As Integer
        Dim pbstring As IntPtr = CType(0, IntPtr)
        ' id is always marshalled because it defaults to "", while statement follows the
        ' DatabaseSelect rule; maxrows and deferred pass through unchanged.
        Dim pbstringid As IntPtr = Marshal.StringToBSTR(id)

        If statement IsNot Nothing Then
            pbstring = Marshal.StringToBSTR(statement)
        End If
        Dim ret As Integer = S10folder_rfc_db_select(rds, attrno, pbstring, maxrows, deferred, pbstringid)

        If pbstring <> CType(0, IntPtr) Then Marshal.FreeBSTR(pbstring)
        Marshal.FreeBSTR(pbstringid)

        Return ret
    End Function

    Public Function RfcDatabaseAddSelect(Optional ByVal statement As String = Nothing, Optional ByVal maxrows As Integer = 0, Optional ByVal deferred As Boolean = False, Optional ByVal id As String = "") As Integer
        Dim pbstring As IntPtr = CType(0, IntPtr)
        Dim pbstringid As IntPtr = Marshal.StringToBSTR(id)

        If statement IsNot Nothing Then pbstring = Marshal.StringToBSTR(statement)

        Dim ret As Integer = S10folder_rfc_db_selectappend(rds, attrno, pbstring, maxrows, deferred, pbstringid)

        If pbstring <> CType(0, IntPtr) Then Marshal.FreeBSTR(pbstring)
        Marshal.FreeBSTR(pbstringid)

        Return ret
    End Function

    Public Function RfcDatabaseRead() As Integer
        Dim ret As Integer = S10folder_rfc_db_read(rds, attrno)
        Return ret
    End Function

#End Region

#Region "ToString and FromString"

    ''' <summary>
    ''' Output is a header line followed by one line per item; for two items with scalar slots A and
    ''' B, it is hash, U+E000, a1, U+E001, b1, U+E000, a2, U+E001, b2. An empty folder yields "".
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        Dim result As New StringBuilder(32000)
        Dim slot As Slot
        Dim index As Integer

        For Each entry As Any In Me
            ' The buffer is empty only before the first item, so the header is built once, from
            ' the first item's slot names.
            If result.Length = 0 Then
                'primera vuelta
                Dim texto As New System.Text.StringBuilder

                ' The walk starts at slot index 1 and ends when SlotByIndex returns Nothing, which
                ' sets index to 0.
                index = 1
                'first slot is Public _classname as String
                While index > 0
                    slot = entry.ic.SlotByIndex(index)
                    If slot Is Nothing Then
                        index = 0
                    Else
                        ' Object and Folder slots are skipped in both the header and the data, so
                        ' the field positions match what FromString expects.
                        If slot.Type <> "Object" And slot.Type <> "Folder" Then
                            texto.Append(slot.Name)
                        End If
                        index += 1
                    End If
                End While

                ' Only the hash code of the concatenated names is stored, and FromString
                ' recomputes it from a new item to check the layout.
                result.Append(texto.ToString.GetHashCode.ToString)
            End If

            result.Append(CStr(DELIMITER_LINE))
            Dim firstfield As Boolean = True

            index = 1
            'first slot is Public _classname as String
            While index > 0
                slot = entry.ic.SlotByIndex(index)
                If slot Is Nothing Then
                    index = 0
                Else
                    If slot.Type <> "Object" And slot.Type <> "Folder" Then
                        ' A separator goes before every field except the first, which follows the
                        ' line delimiter directly.
                        If Not firstfield Then result.Append(CStr(DELIMITER_FIELD))
                        firstfield = False
                        ' A null slot becomes an empty field, and FromString turns every empty
                        ' field back into a null.
                        If Not slot.IsNull() Then result.Append(slot.Value.ToString)
                    End If
                    index += 1
                End If
            End While
        Next
        Return result.ToString()
    End Function

    Public Function FromString(ByVal s As String) As Boolean
        ' Input "" splits into one empty piece, which leaves the header unset, so the folder ends
        ' empty and the result is True.
        Dim lineas() As String = s.Split(DELIMITER_LINE)
        Dim Primera_Carpeta As String = ""
        ' Object holding a Boolean that flags the first data line, when the layout is checked.
        Dim primera As Object = True
        ' Clear runs before the header is checked, so a False return leaves the folder empty.
        Me.Clear()
        Dim slot As Slot
        Dim index, index2 As Integer

        For Each linea As String In lineas
            ' The first non-empty piece is taken as the header; empty pieces before it are
            ' skipped.
            If Primera_Carpeta = "" Then
                Primera_Carpeta = linea
            Else
                ' Every data line creates its item through AddNew, so the items come in with
                ' AddNew's slot layout and defaults.
                Dim Item As Any = Me.AddNew
                Dim fields() As String
                If CType(primera, Boolean) = True Then
                    'Los AddNew automaticamente son identicos.
                    'Compara la carpeta destino con la origen
                    primera = False
                    Dim texto As New System.Text.StringBuilder

                    index = 1
                    'first slot is Public _classname as String
                    While index > 0
                        slot = Item.ic.SlotByIndex(index)
                        If slot Is Nothing Then
                            index = 0
                        Else
                            If slot.Type <> "Object" And slot.Type <> "Folder" Then
                                texto.Append(slot.Name)
                            End If
                            index += 1
                        End If
                    End While

                    ' If the hash from the new item's slot names differs from the header, that
                    ' item is removed and the method stops with False.
                    If Primera_Carpeta <> texto.ToString.GetHashCode.ToString Then
                        Me.RemoveAt(Me.Count - 1)
                        Return False
                    End If
                End If
                fields = linea.Split(DELIMITER_FIELD)

                ' index counts fields (1-based) and index2 counts slots, so Object and Folder
                ' slots are passed over without using up a field. Extra fields are ignored, and
                ' slots left without a field keep their AddNew values.
                index = 1
                index2 = 1
                'first slot is Public _classname as String
                While index > 0 AndAlso index <= fields.Length
                    slot = Item.ic.SlotByIndex(index2)
                    If slot Is Nothing Then
                        index = 0
                    Else
                        If slot.Type <> "Object" And slot.Type <> "Folder" Then
                            If fields(index - 1) = "" Then
                                slot.SetNull()
                            Else
                                ' Assigned as the raw string; any conversion is up to Slot.Value.
                                slot.Value = fields(index - 1)
                            End If
                            index += 1
                        End If
                        index2 += 1
                    End If
                End While
            End If
        Next
        Return True
    End Function

    Public Function ClassRep() As Any
        Dim pbstring As IntPtr

        ' Same unwrapping as AddNew: a zero pointer gives Nothing, otherwise the S10Netobject of
        ' the SmaragdObject.
        pbstring = CType(S10folder_classrep(rds, attrno), IntPtr)

        If pbstring = CType(0, IntPtr) Then Return Nothing

        Dim instance As SmaragdObject = CType(Marshal.GetObjectForIUnknown(pbstring), SmaragdObject)

        Return instance.S10Netobject
    End Function

#End Region

End Class
