Imports System.Reflection
''' <summary>
''' Made by the host once per business class and handed to SmaragdObject.OnCreate for every
''' object of that class. It loads the .NET class, creates its objects (netcreate), knows its
''' public parameterless Subs by name (methodindex, m) and keeps, for the whole class, the
''' delegate cache (mobject, mdelegate), the last strings per slot index (prevstring) and the
''' session.
''' </summary>
Public Class Factory
    ''' <summary>
    ''' The shape of every method the host may call by name.
    ''' </summary>
    Public Delegate Sub func0()

    ''' <summary>
    ''' False when the assembly has no such class: OnCreate then leaves the object unbound.
    ''' </summary>
    Public initialized As Boolean = False
    ''' <summary>
    ''' Set by the host.
    ''' </summary>
    Public session As session
    Public netclass As String
    Friend nettype As Type
    Friend m_oncreate As MethodInfo
    Friend slotindex_initialized As Boolean = False
    Friend m() As MethodInfo = {}
    Friend mobject() As Object = {}
    Friend mdelegate() As [Delegate] = {}
    Private methodnumbers As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
    Private prevstrings As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' netclass is the full name of the class, or its simple name in any case.
    ''' </summary>
    Public Sub New(assemblyPath As String, netclass As String)
        Me.netclass = netclass
        Dim asm As [Assembly] = [Assembly].LoadFrom(assemblyPath)
        nettype = asm.GetType(netclass, False, True)
        If nettype Is Nothing Then
            For Each t As Type In asm.GetTypes()
                If String.Equals(t.Name, netclass, StringComparison.OrdinalIgnoreCase) Then
                    nettype = t
                    Exit For
                End If
            Next
        End If
        If nettype Is Nothing OrElse Not GetType(Any).IsAssignableFrom(nettype) Then Return
        m_oncreate = GetType(Any).GetMethod("S10oncreate", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim list As New List(Of MethodInfo)
        For Each mi As MethodInfo In nettype.GetMethods(BindingFlags.Instance Or BindingFlags.Public)
            If mi.ReturnType Is GetType(Void) AndAlso mi.GetParameters().Length = 0 AndAlso Not mi.IsSpecialName _
                AndAlso Not mi.ContainsGenericParameters AndAlso Not methodnumbers.ContainsKey(mi.Name) Then
                list.Add(mi)
                methodnumbers(mi.Name) = list.Count
            End If
        Next
        m = list.ToArray()
        ReDim mobject(m.Length - 1)
        ReDim mdelegate(m.Length - 1)
        initialized = True
    End Sub

    ''' <summary>
    ''' 1-based number of the method in m, 0 for an unknown name.
    ''' </summary>
    Friend Function methodindex(name As String) As Integer
        Dim n As Integer = 0
        If name IsNot Nothing Then methodnumbers.TryGetValue(name, n)
        Return n
    End Function

    ''' <summary>
    ''' A new object of the class. An Any made with New in .NET code that is waiting for its host
    ''' record (Any.ic) is handed back instead, so it is not made twice.
    ''' </summary>
    Friend Function netcreate() As Object
        Dim a As Any = Any.adopting
        If a IsNot Nothing AndAlso nettype.IsInstanceOfType(a) Then
            Any.adopting = Nothing
            Return a
        End If
        Dim prev As Boolean = Any.hostcreating
        Any.hostcreating = True
        Try
            Return Activator.CreateInstance(nettype)
        Finally
            Any.hostcreating = prev
        End Try
    End Function

    ''' <summary>
    ''' The last string passed for a slot index in either direction; Nothing when there is none.
    ''' </summary>
    Friend Property prevstring(index As Integer) As String
        Get
            Dim s As String = Nothing
            prevstrings.TryGetValue(index, s)
            Return s
        End Get
        Set(value As String)
            prevstrings(index) = value
        End Set
    End Property
End Class
