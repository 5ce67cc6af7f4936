' Exposes four slots of ic, inherited from NormeLor.Any, as string properties. Their indexes are
' resolved by name in Initialize_slotindex, and every getter and setter then calls
' ic.StringByIndex with them. Slot wraps ic in S10_Slots_tvbrt, which uses the same indexes.
Imports NormeLor

Public Class S10_tvbrt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared by all instances and read directly by S10_Slots_tvbrt; all four are 0 until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_bryth As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvbrt"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_bryth = ic.IndexByName("bryth")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property bryth() As String
        Get
            Return ic.StringByIndex(slotindex_bryth)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bryth) = value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new wrapper on each call, handing it this object's ic; it relies on the shared
    ''' indexes being set first.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvbrt
        Return New S10_Slots_tvbrt(ic)
    End Function
End Class
