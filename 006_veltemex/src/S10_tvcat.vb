' Wraps a tvcat object with four String properties. Each reads or writes one slot through
' StringByIndex, at an index that Initialize_slotindex caches in a Shared field. S10_Slots_tvcat,
' reached through Slot(), uses the same indexes to return Slot objects.
Option Strict Off
Option Explicit On
Imports NormeLor

Public Class S10_tvcat
    Inherits NormeLor.Any
    ''' <summary>
    ''' These fields are class-wide and 0 until set. They are distinct from the like-named fields in
    ''' S10_tvcbt and S10_tvc4t, and those classes' lookups do not fill them.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kta01 As Integer
    Friend Shared slotindex_vtext As Integer
    Public Sub New()
        S10classname = "tvcat"
    End Sub

    ''' <summary>
    ''' Uses this instance's ic to find the indexes, which then apply to all instances. It must run
    ''' before the first property access.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kta01 = ic.IndexByName("kta01")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub

    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property

    Public Property spras() As String
        Get
            spras = ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property

    Public Property kta01() As String
        Get
            kta01 = ic.StringByIndex(slotindex_kta01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kta01) = value
        End Set
    End Property

    Public Property vtext() As String
        Get
            vtext = ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_tvcat
        Slot = New S10_Slots_tvcat(ic)
    End Function
End Class
''' <summary>
''' Its public ic can be swapped after construction, and the same Shared indexes are then applied to
''' the new object.
''' </summary>
Public Class S10_Slots_tvcat
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_tvcat.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            spras = ic.SlotByIndex(S10_tvcat.slotindex_spras)
        End Get
    End Property

    Public ReadOnly Property kta01() As NormeLor.Slot
        Get
            kta01 = ic.SlotByIndex(S10_tvcat.slotindex_kta01)
        End Get
    End Property

    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            vtext = ic.SlotByIndex(S10_tvcat.slotindex_vtext)
        End Get
    End Property
End Class
