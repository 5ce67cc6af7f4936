' Maps two slots of ic, inherited from NormeLor.Any, to string properties. The indexes are
' resolved by name in Initialize_slotindex, and Slot wraps ic in S10_Slots_tvc1t, which reuses
' them.
Imports NormeLor

Public Class S10_tvc1t
    Inherits NormeLor.Any
    Friend Shared slotindex_ktaer As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvc1t"
    End Sub
    ''' <summary>
    ''' Call before any property or Slot access; until then, both shared indexes are 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_ktaer = ic.IndexByName("ktaer")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property ktaer() As String
        Get
            Return ic.StringByIndex(slotindex_ktaer)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktaer) = value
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
    Public Function Slot() As S10_Slots_tvc1t
        Return New S10_Slots_tvc1t(ic)
    End Function
End Class
