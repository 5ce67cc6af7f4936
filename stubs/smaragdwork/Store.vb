' Stand-in for the record store of the host program smaragdwork.exe (native, not in this
' repository): classes with named, typed slots, records, folders of records. It keeps only what the
' project's code reads back through the host's entry points.
Imports System.Runtime.InteropServices

''' <summary>
''' A class of the host: its slots in the order their names were first asked for (index 1 up), the
''' .NET class and Factory behind it, and the last string per slot index of the string protocol.
''' </summary>
Public Class HostClass
    Public Name As String
    ''' <summary>Nothing for a class with no .NET class: its records stay plain records.</summary>
    Public NetType As Type
    Friend Factory As NormeLor.Factory
    Friend FactoryUnk As IntPtr
    Friend SlotNames As New List(Of String)
    Friend SlotTypes As New List(Of String)
    ''' <summary>Class of an Object slot, item class of a Folder slot; "" when not known.</summary>
    Friend SlotClasses As New List(Of String)
    Friend LastString As New Dictionary(Of Integer, String)
    Friend Rep As Record
    Friend Methods As HashSet(Of String)

    Friend Function SlotCount() As Integer
        Return SlotNames.Count
    End Function

    Friend Function FindSlot(slotname As String) As Integer
        For i As Integer = 0 To SlotNames.Count - 1
            If String.Equals(SlotNames(i), slotname, StringComparison.OrdinalIgnoreCase) Then Return i + 1
        Next
        Return 0
    End Function

    Friend Function SlotName(index As Integer) As String
        If index < 1 OrElse index > SlotNames.Count Then Return ""
        Return SlotNames(index - 1)
    End Function

    Friend Function SlotType(index As Integer) As String
        If index < 1 OrElse index > SlotTypes.Count Then Return ""
        Return SlotTypes(index - 1)
    End Function

    Friend Function SlotClass(index As Integer) As String
        If index < 1 OrElse index > SlotClasses.Count Then Return ""
        Return SlotClasses(index - 1)
    End Function
End Class

''' <summary>
''' One record: its slot values by index, the wrapper (SmaragdObject) the host made for it and where
''' it lives (the record and slot that hold it, and its position when it is a folder item).
''' </summary>
Public Class Record
    Public Handle As Integer
    Public Cls As HostClass
    Friend Values As New Dictionary(Of Integer, Object)
    Friend Changed As New SortedSet(Of Integer)
    Friend Wrapper As NormeLor.SmaragdObject
    Friend Unk As IntPtr
    Friend Parent As Record
    Friend ParentSlot As Integer
    Friend InFolder As Boolean
    Friend InSync As Boolean
    Friend NoInput As New HashSet(Of Integer)
    Friend Refs As Integer = 1

    ''' <summary>Where the record is, e.g. user.mycisconfig or main.tree[2].</summary>
    Public Function Path() As String
        If Parent Is Nothing Then
            If Cls.Rep Is Me Then Return Cls.Name
            Return Cls.Name & "#" & Handle
        End If
        Dim p As String = Parent.Path() & "." & Parent.Cls.SlotName(ParentSlot)
        If InFolder Then
            Dim f As HostFolder = TryCast(Parent.Values(ParentSlot), HostFolder)
            Dim i As Integer = If(f Is Nothing, -1, f.Items.IndexOf(Me))
            If i < 0 Then Return Cls.Name & "#" & Handle
            p &= "[" & i & "]"
        End If
        Return p
    End Function
End Class

''' <summary>
''' A folder: the list of records in a Folder slot of a record, and the NormeLor Folder object the
''' host hands out for it.
''' </summary>
Public Class HostFolder
    Public Owner As Record
    Public Attrno As Integer
    Public ItemClass As String
    Public Items As New List(Of Record)
    ''' <summary>True until the folder is filled or built, and again after SetNull.</summary>
    Public IsNull As Boolean = True
    Friend Wrapper As NormeLor.Folder
    Friend Unk As IntPtr
End Class
