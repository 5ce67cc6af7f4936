' Stand-in for the class definitions of the host program smaragdwork.exe, which are not in this
' repository. The host takes from them which .NET class serves a host class and what each slot
' holds; the stand-in takes the same from what the business code tells: the class name each class
' sets in its constructor (S10classname), the types of the properties of the generated classes,
' and, for folders, the class their items are cast to where the code reads or adds them (also
' through a local variable, or Cast(Of X)), and the class of the folder it is passed with to an
' ERP call (RfcRequest's input and output hold rows of one class).
Imports System.Reflection
Imports System.Reflection.Emit

Public Class Catalog
    ''' <summary>.NET class by host class name.</summary>
    Private ReadOnly types As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly namesOfTypes As New Dictionary(Of Type, String)
    ''' <summary>Item class by "class.folderslot".</summary>
    Private ReadOnly folderItems As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Input and output folders of one RfcRequest, as "class.folderslot" pairs.</summary>
    Private ReadOnly rfcPairs As New List(Of Tuple(Of String, String))
    Private ReadOnly anyType As Type = GetType(NormeLor.Any)

    Private Shared oneByte(255) As OpCode
    Private Shared twoByte(255) As OpCode

    Shared Sub New()
        For Each f As FieldInfo In GetType(OpCodes).GetFields(BindingFlags.Public Or BindingFlags.Static)
            Dim op As OpCode = CType(f.GetValue(Nothing), OpCode)
            Dim v As Integer = op.Value And &HFFFF
            If op.Size = 1 Then oneByte(v And &HFF) = op Else twoByte(v And &HFF) = op
        Next
    End Sub

    Public Sub New(assemblies As IEnumerable(Of [Assembly]))
        Dim all As New List(Of Type)
        For Each a As [Assembly] In assemblies
            all.AddRange(LoadableTypes(a))
        Next
        For Each t As Type In all
            If t.IsClass AndAlso anyType.IsAssignableFrom(t) AndAlso t IsNot anyType Then
                Dim n As String = ClassNameOf(t)
                Dim known As Type = Nothing
                If Not types.TryGetValue(n, known) Then
                    types(n) = t
                ElseIf known.IsAssignableFrom(t) Then
                    types(n) = t
                ElseIf Not t.IsAssignableFrom(known) AndAlso String.Equals(t.Name, n, StringComparison.OrdinalIgnoreCase) Then
                    types(n) = t
                End If
            End If
        Next
        For Each t As Type In all
            For Each mb As MethodBase In t.GetMethods(BindingFlags.DeclaredOnly Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                ScanFolderUses(mb)
            Next
            For Each mb As MethodBase In t.GetConstructors(BindingFlags.DeclaredOnly Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                ScanFolderUses(mb)
            Next
        Next
        For Each p As Tuple(Of String, String) In rfcPairs
            Dim n As String = Nothing
            If folderItems.TryGetValue(p.Item1, n) AndAlso Not folderItems.ContainsKey(p.Item2) Then folderItems(p.Item2) = n
            If folderItems.TryGetValue(p.Item2, n) AndAlso Not folderItems.ContainsKey(p.Item1) Then folderItems(p.Item1) = n
        Next
    End Sub

    Private Shared Function LoadableTypes(a As [Assembly]) As Type()
        Try
            Return a.GetTypes()
        Catch e As ReflectionTypeLoadException
            Return e.Types.Where(Function(x) x IsNot Nothing).ToArray()
        End Try
    End Function

    ''' <summary>The .NET class of a host class, Nothing for a plain record class.</summary>
    Public Function NetType(classname As String) As Type
        Dim t As Type = Nothing
        types.TryGetValue(classname, t)
        Return t
    End Function

    Public Function IsClass(classname As String) As Boolean
        Return types.ContainsKey(classname)
    End Function

    ''' <summary>
    ''' The host class name of a .NET class: the name its constructor (or its base's) sets as
    ''' S10classname, else the type name (as Any does for an unset name).
    ''' </summary>
    Public Function ClassNameOf(t As Type) As String
        Dim n As String = Nothing
        If namesOfTypes.TryGetValue(t, n) Then Return n
        For Each c As ConstructorInfo In t.GetConstructors(BindingFlags.DeclaredOnly Or BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim lastString As String = Nothing
            For Each ins As Instruction In Decode(c)
                If ins.Op = OpCodes.Ldstr Then
                    lastString = SafeString(c.Module, ins.Operand)
                ElseIf ins.Op = OpCodes.Call OrElse ins.Op = OpCodes.Callvirt Then
                    Dim m As MethodBase = SafeMethod(c.Module, ins.Operand)
                    If m IsNot Nothing AndAlso m.Name = "set_S10classname" AndAlso lastString IsNot Nothing Then n = lastString
                End If
            Next
        Next
        If n Is Nothing Then
            If t.BaseType IsNot Nothing AndAlso t.BaseType IsNot anyType AndAlso anyType.IsAssignableFrom(t.BaseType) Then
                n = ClassNameOf(t.BaseType)
            Else
                n = t.Name
            End If
        End If
        namesOfTypes(t) = n
        Return n
    End Function

    ''' <summary>
    ''' Type and class of a slot as the .NET class shows it: the property of the slot's name.
    ''' </summary>
    Public Sub SlotTypeOf(classname As String, slotname As String, ByRef slottype As String, ByRef slotclass As String)
        slottype = ""
        slotclass = ""
        Dim t As Type = NetType(classname)
        If t Is Nothing Then Return
        Dim p As PropertyInfo = Nothing
        Try
            p = t.GetProperty(slotname, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
        Catch e As AmbiguousMatchException
            For Each q As PropertyInfo In t.GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                If String.Equals(q.Name, slotname, StringComparison.OrdinalIgnoreCase) AndAlso q.GetIndexParameters().Length = 0 Then p = q : Exit For
            Next
        End Try
        If p Is Nothing OrElse p.GetIndexParameters().Length > 0 Then Return
        Dim pt As Type = p.PropertyType
        Select Case Type.GetTypeCode(pt)
            Case TypeCode.String : slottype = "String"
            Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Byte : slottype = "Integer"
            Case TypeCode.Decimal : slottype = "Decimal"
            Case TypeCode.Double, TypeCode.Single : slottype = "Double"
            Case TypeCode.DateTime : slottype = "Date"
            Case TypeCode.Boolean : slottype = "Boolean"
            Case Else
                If pt Is GetType(NormeLor.Folder) Then
                    slottype = "Folder"
                    folderItems.TryGetValue(classname & "." & slotname, slotclass)
                    If slotclass Is Nothing Then slotclass = ""
                    If slotclass = "" AndAlso IsClass(slotname) Then slotclass = slotname
                ElseIf anyType.IsAssignableFrom(pt) Then
                    slottype = "Object"
                    If pt IsNot anyType Then slotclass = ClassNameOf(pt)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Where a method reads a folder property and at once adds to it, takes an item from it or
    ''' loops over it, the class it casts the item to is the folder's item class. A folder put
    ''' into a local variable is followed where the variable is read.
    ''' </summary>
    Private Sub ScanFolderUses(mb As MethodBase)
        Dim code As List(Of Instruction) = Decode(mb)
        Dim pending As String = Nothing
        Dim stage As Integer = 0
        Dim steps As Integer = 0
        Dim locals As New Dictionary(Of Integer, String)
        Dim loaded As New List(Of String)
        For Each ins As Instruction In code
            Dim v As Integer = LocalIndex(ins)
            If v >= 0 AndAlso ins.Op.Name.StartsWith("st") AndAlso Not (pending IsNot Nothing AndAlso stage = 2) Then
                If pending IsNot Nothing AndAlso stage = 1 Then locals(v) = pending Else locals.Remove(v)
                pending = Nothing
                Continue For
            ElseIf v >= 0 AndAlso ins.Op.Name.StartsWith("ldloc") AndAlso locals.ContainsKey(v) Then
                pending = locals(v)
                loaded.Add(pending)
                stage = 1
                steps = 0
                Continue For
            End If
            If ins.Op = OpCodes.Call OrElse ins.Op = OpCodes.Callvirt Then
                Dim m As MethodBase = SafeMethod(mb.Module, ins.Operand)
                If m Is Nothing Then pending = Nothing : Continue For
                Dim mi As MethodInfo = TryCast(m, MethodInfo)
                If mi IsNot Nothing AndAlso mi.ReturnType Is GetType(NormeLor.Folder) AndAlso mi.Name.StartsWith("get_") _
                    AndAlso mi.GetParameters().Length = 0 AndAlso anyType.IsAssignableFrom(mi.DeclaringType) Then
                    pending = ClassNameOf(mi.DeclaringType) & "." & mi.Name.Substring(4)
                    loaded.Add(pending)
                    stage = 1
                    steps = 0
                ElseIf m.Name = "RfcRequest" AndAlso m.DeclaringType Is GetType(NormeLor.SmaragdObject) AndAlso loaded.Count >= 2 Then
                    rfcPairs.Add(Tuple.Create(loaded(loaded.Count - 2), loaded(loaded.Count - 1)))
                    loaded.Clear()
                    pending = Nothing
                ElseIf pending IsNot Nothing AndAlso stage = 1 AndAlso mi IsNot Nothing AndAlso mi.IsGenericMethod _
                    AndAlso (m.Name = "Cast" OrElse m.Name = "OfType") Then
                    Dim t As Type = mi.GetGenericArguments()(0)
                    If anyType.IsAssignableFrom(t) AndAlso t IsNot anyType AndAlso Not folderItems.ContainsKey(pending) Then folderItems(pending) = ClassNameOf(t)
                    pending = Nothing
                ElseIf pending IsNot Nothing AndAlso stage = 1 AndAlso m.DeclaringType Is GetType(NormeLor.Folder) _
                    AndAlso (m.Name = "AddNew" OrElse m.Name = "InsertNew" OrElse m.Name = "get_Item" OrElse m.Name = "GetEnumerator") Then
                    stage = 2
                    steps = 0
                ElseIf pending IsNot Nothing AndAlso stage = 2 AndAlso (m.Name = "get_Current" OrElse m.Name = "GetObjectValue") Then
                    ' the loop reads the item: the cast follows
                ElseIf pending IsNot Nothing AndAlso stage = 1 AndAlso m.DeclaringType Is GetType(NormeLor.Folder) AndAlso Not m.IsStatic Then
                    ' another member of the folder (Count, RemoveAt, ...): an item may still be read
                Else
                    pending = Nothing
                End If
            ElseIf pending IsNot Nothing AndAlso stage = 2 AndAlso (ins.Op = OpCodes.Castclass OrElse ins.Op = OpCodes.Isinst) Then
                Dim t As Type = SafeType(mb.Module, ins.Operand)
                If t IsNot Nothing AndAlso anyType.IsAssignableFrom(t) AndAlso t IsNot anyType Then
                    Dim n As String = ClassNameOf(t)
                    If Not folderItems.ContainsKey(pending) Then folderItems(pending) = n
                End If
                pending = Nothing
            ElseIf pending IsNot Nothing Then
                steps += 1
                If steps > 8 Then pending = Nothing
            End If
        Next
    End Sub

    ''' <summary>The local variable an ldloc/stloc instruction reads or writes; -1 for others.</summary>
    Private Shared Function LocalIndex(ins As Instruction) As Integer
        Dim n As String = ins.Op.Name
        If Not (n.StartsWith("ldloc") OrElse n.StartsWith("stloc")) OrElse n.StartsWith("ldloca") Then Return -1
        If n.Length = 7 AndAlso Char.IsDigit(n(6)) Then Return AscW(n(6)) - AscW("0"c)
        Return ins.Operand
    End Function

    Friend Structure Instruction
        Public Op As OpCode
        Public Operand As Integer
    End Structure

    Private Shared Function Decode(mb As MethodBase) As List(Of Instruction)
        Dim list As New List(Of Instruction)
        Dim il As Byte() = Nothing
        Try
            Dim body As MethodBody = mb.GetMethodBody()
            If body IsNot Nothing Then il = body.GetILAsByteArray()
        Catch
        End Try
        If il Is Nothing Then Return list
        Dim pos As Integer = 0
        While pos < il.Length
            Dim op As OpCode
            If il(pos) = &HFE AndAlso pos + 1 < il.Length Then
                op = twoByte(il(pos + 1))
                pos += 2
            Else
                op = oneByte(il(pos))
                pos += 1
            End If
            Dim ins As New Instruction With {.Op = op}
            Select Case op.OperandType
                Case OperandType.InlineNone
                Case OperandType.ShortInlineBrTarget, OperandType.ShortInlineI
                    pos += 1
                Case OperandType.ShortInlineVar
                    If pos + 1 > il.Length Then Exit While
                    ins.Operand = il(pos)
                    pos += 1
                Case OperandType.InlineVar
                    If pos + 2 > il.Length Then Exit While
                    ins.Operand = BitConverter.ToUInt16(il, pos)
                    pos += 2
                Case OperandType.InlineI8, OperandType.InlineR
                    pos += 8
                Case OperandType.InlineSwitch
                    If pos + 4 > il.Length Then Exit While
                    Dim n As Integer = BitConverter.ToInt32(il, pos)
                    pos += 4 + 4 * n
                Case Else
                    If pos + 4 > il.Length Then Exit While
                    ins.Operand = BitConverter.ToInt32(il, pos)
                    pos += 4
            End Select
            list.Add(ins)
        End While
        Return list
    End Function

    Private Shared Function SafeMethod(m As [Module], token As Integer) As MethodBase
        Try
            Return m.ResolveMethod(token)
        Catch
            Return Nothing
        End Try
    End Function

    Private Shared Function SafeType(m As [Module], token As Integer) As Type
        Try
            Return m.ResolveType(token)
        Catch
            Return Nothing
        End Try
    End Function

    Private Shared Function SafeString(m As [Module], token As Integer) As String
        Try
            Return m.ResolveString(token)
        Catch
            Return Nothing
        End Try
    End Function
End Class
