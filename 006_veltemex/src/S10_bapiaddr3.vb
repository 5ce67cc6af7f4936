' Wraps a bapiaddr3 object so its String slots can be read and written as ordinary properties
' through ic. Slot positions are looked up by name in Initialize_slotindex and kept in Shared
' fields, so that method has to run before any property is used. Slot() hands out a companion
' object that exposes the same positions as Slot values.
Imports NormeLor

Public Class S10_bapiaddr3
    Inherits NormeLor.Any
    Sub New()
        S10classname = "bapiaddr3"
    End Sub
    ''' <summary>
    ''' Resolves each slot name through ic.IndexByName and caches the position. The fields are
    ''' Shared, so one call on any instance serves every instance of this class.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_fullname = ic.IndexByName("fullname")
        slotindex_department = ic.IndexByName("department")
        slotindex_building_p = ic.IndexByName("building_p")
        slotindex_floor_p = ic.IndexByName("floor_p")
        slotindex_room_no_p = ic.IndexByName("room_no_p")
        slotindex_tel1_numbr = ic.IndexByName("tel1_numbr")
    End Sub
    ''' <summary>
    ''' These keep the Integer default of 0 until Initialize_slotindex runs, so every accessor would
    ''' address the same slot.
    ''' </summary>
    Friend Shared slotindex_fullname As Integer
    Friend Shared slotindex_department As Integer
    Friend Shared slotindex_building_p As Integer
    Friend Shared slotindex_floor_p As Integer
    Friend Shared slotindex_room_no_p As Integer
    Friend Shared slotindex_tel1_numbr As Integer
    Public Property fullname As String
        Get
            fullname = ic.StringByIndex(slotindex_fullname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fullname) = value
        End Set
    End Property
    Public Property department As String
        Get
            department = ic.StringByIndex(slotindex_department)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_department) = value
        End Set
    End Property
    Public Property building_p As String
        Get
            building_p = ic.StringByIndex(slotindex_building_p)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_building_p) = value
        End Set
    End Property
    Public Property floor_p As String
        Get
            floor_p = ic.StringByIndex(slotindex_floor_p)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_floor_p) = value
        End Set
    End Property
    Public Property room_no_p As String
        Get
            room_no_p = ic.StringByIndex(slotindex_room_no_p)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_room_no_p) = value
        End Set
    End Property
    Public Property tel1_numbr As String
        Get
            tel1_numbr = ic.StringByIndex(slotindex_tel1_numbr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tel1_numbr) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new wrapper around this instance's ic on each call; that wrapper uses these Shared
    ''' indexes too.
    ''' </summary>
    Public Function Slot() As S10_Slots_bapiaddr3
        Slot = New S10_Slots_bapiaddr3(ic)
    End Function
End Class
'!BAPIADDR3
