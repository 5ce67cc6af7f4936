Imports System.Runtime.InteropServices
''' <summary>
''' One slot (attribute) of a host record: the record's wrapper slot_ic and the slot's index.
''' Value reads and writes go through the wrapper's typed ...ByIndex members, chosen by Type;
''' the rest asks the host through the S10slot_ entry points.
''' </summary>
Public Class Slot
    Friend slot_ic As SmaragdObject
    Friend slot_index As Integer

    ''' <summary>
    ''' Strings are BSTRs; a zero pointer is an empty string. Booleans are Integers (0 = False).
    ''' </summary>
    Private Declare Function S10slot_name Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10slot_type Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10slot_isnull Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10slot_setnull Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10slot_setuserinput Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, text As IntPtr) As Integer
    Private Declare Function S10slot_setcolor Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, color As Integer) As Integer
    Private Declare Function S10slot_setbackgroundcolor Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, color As Integer) As Integer
    Private Declare Function S10slot_setstyle Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, style As IntPtr) As Integer
    Private Declare Function S10slot_link Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As IntPtr
    Private Declare Function S10slot_fromhistory Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, historyindex As Integer) As IntPtr
    Private Declare Function S10slot_tohistory Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10slot_getnoinput Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer
    Private Declare Function S10slot_setnoinput Lib "smaragdwork.exe" (rds As IntPtr, index As Integer, noinput As Integer) As Integer
    Private Declare Function S10slot_insync Lib "smaragdwork.exe" (rds As IntPtr, index As Integer) As Integer

    Private Shared Function BstrToString(b As IntPtr) As String
        If b = IntPtr.Zero Then Return ""
        Return Marshal.PtrToStringBSTR(b)
    End Function

    ''' <summary>
    ''' "" past the last slot of the record.
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Return BstrToString(S10slot_name(slot_ic.Handle, slot_index))
        End Get
    End Property

    ''' <summary>
    ''' "String", "Integer", "Decimal", "Double", "Date", "Boolean", "Object" or "Folder".
    ''' </summary>
    Public ReadOnly Property Type As String
        Get
            Return BstrToString(S10slot_type(slot_ic.Handle, slot_index))
        End Get
    End Property

    ''' <summary>
    ''' Read as the slot's type; a written value is converted to it (text as the current culture
    ''' writes it, as Folder.FromString passes it back).
    ''' </summary>
    Public Property Value As Object
        Get
            Select Case Type
                Case "String"
                    Return slot_ic.StringByIndex(slot_index)
                Case "Integer"
                    Return slot_ic.IntegerByIndex(slot_index)
                Case "Decimal"
                    Return slot_ic.DecimalByIndex(slot_index)
                Case "Double"
                    Return slot_ic.DoubleByIndex(slot_index)
                Case "Date"
                    Return slot_ic.DateByIndex(slot_index)
                Case "Boolean"
                    Return slot_ic.BooleanByIndex(slot_index)
                Case "Object"
                    Return slot_ic.ObjectByIndex(slot_index)
                Case "Folder"
                    Return slot_ic.FolderByIndex(slot_index)
            End Select
            Return Nothing
        End Get
        Set(value As Object)
            Select Case Type
                Case "String"
                    slot_ic.StringByIndex(slot_index) = CStr(value)
                Case "Integer"
                    slot_ic.IntegerByIndex(slot_index) = CInt(value)
                Case "Decimal"
                    slot_ic.DecimalByIndex(slot_index) = CDec(value)
                Case "Double"
                    slot_ic.DoubleByIndex(slot_index) = CDbl(value)
                Case "Date"
                    slot_ic.DateByIndex(slot_index) = CDate(value)
                Case "Boolean"
                    slot_ic.BooleanByIndex(slot_index) = CBool(value)
                Case "Object"
                    slot_ic.ObjectByIndex(slot_index) = CType(value, Any)
                Case "Folder"
                    slot_ic.FolderByIndex(slot_index) = CType(value, Folder)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Sets the value as text, whatever the slot's type; the host converts.
    ''' </summary>
    Public WriteOnly Property StringValue As String
        Set(value As String)
            slot_ic.StringByIndex(slot_index) = value
        End Set
    End Property

    Public Function IsNull() As Boolean
        Return S10slot_isnull(slot_ic.Handle, slot_index) <> 0
    End Function

    Public Sub SetNull()
        S10slot_setnull(slot_ic.Handle, slot_index)
    End Sub

    ''' <summary>
    ''' Sets the value as if the user had typed it: the host converts and checks the text.
    ''' </summary>
    Public Sub SetUserInput(value As Object)
        Dim b As IntPtr = Marshal.StringToBSTR(CStr(value))
        S10slot_setuserinput(slot_ic.Handle, slot_index, b)
        Marshal.FreeBSTR(b)
    End Sub

    ''' <summary>
    ''' Text colour as an RGB integer (VB's RGB function).
    ''' </summary>
    Public WriteOnly Property Color As Integer
        Set(value As Integer)
            S10slot_setcolor(slot_ic.Handle, slot_index, value)
        End Set
    End Property

    Public WriteOnly Property BackgroundColor As Integer
        Set(value As Integer)
            S10slot_setbackgroundcolor(slot_ic.Handle, slot_index, value)
        End Set
    End Property

    ''' <summary>
    ''' CSS style text for the slot's field on the screen.
    ''' </summary>
    Public WriteOnly Property Style As String
        Set(value As String)
            Dim b As IntPtr = Marshal.StringToBSTR(value)
            S10slot_setstyle(slot_ic.Handle, slot_index, b)
            Marshal.FreeBSTR(b)
        End Set
    End Property

    ''' <summary>
    ''' The record a key slot points to (e.g. the customer behind kunnr), Nothing when there is
    ''' none.
    ''' </summary>
    Public ReadOnly Property Link As Any
        Get
            Dim ref As IntPtr = S10slot_link(slot_ic.Handle, slot_index)
            If ref = IntPtr.Zero Then Return Nothing
            Return CType(Marshal.GetObjectForIUnknown(ref), SmaragdObject).S10Netobject
        End Get
    End Property

    ''' <summary>
    ''' Reads entry index of the slot's input history (0 is the latest) into value, or into the
    ''' slot itself when no value is passed. False when there is no such entry.
    ''' </summary>
    Public Function FromHistory(Optional index As Integer = 0, Optional ByRef value As Object = Nothing) As Boolean
        Dim b As IntPtr = S10slot_fromhistory(slot_ic.Handle, slot_index, index)
        If b = IntPtr.Zero Then Return False
        Dim s As String = Marshal.PtrToStringBSTR(b)
        If value Is Nothing Then
            Me.Value = s
        Else
            value = s
        End If
        Return True
    End Function

    ''' <summary>
    ''' Puts the slot's current value at the top of its input history.
    ''' </summary>
    Public Sub ToHistory()
        S10slot_tohistory(slot_ic.Handle, slot_index)
    End Sub

    ''' <summary>
    ''' The host handle of the record that owns the slot.
    ''' </summary>
    Public ReadOnly Property ObjectId As IntPtr
        Get
            Return slot_ic.Handle
        End Get
    End Property

    Public Property NoInput As Boolean
        Get
            Return S10slot_getnoinput(slot_ic.Handle, slot_index) <> 0
        End Get
        Set(value As Boolean)
            S10slot_setnoinput(slot_ic.Handle, slot_index, If(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' True when the slot's value is unchanged since the last database read or write.
    ''' </summary>
    Public ReadOnly Property InSync As Boolean
        Get
            Return S10slot_insync(slot_ic.Handle, slot_index) <> 0
        End Get
    End Property
End Class
