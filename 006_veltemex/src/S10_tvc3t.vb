' Gives two slots of ic, inherited from NormeLor.Any, typed string properties.
' Initialize_slotindex resolves their indexes by name, the properties pass those indexes to
' ic.StringByIndex, and Slot builds an S10_Slots_tvc3t over ic.
Imports NormeLor

Public Class S10_tvc3t
    Inherits NormeLor.Any
    Friend Shared slotindex_ktast As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvc3t"
    End Sub
    ''' <summary>
    ''' Needed before any property or Slot use; both indexes are shared and start at 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_ktast = ic.IndexByName("ktast")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property ktast() As String
        Get
            Return ic.StringByIndex(slotindex_ktast)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktast) = value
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
    Public Function Slot() As S10_Slots_tvc3t
        Return New S10_Slots_tvc3t(ic)
    End Function
End Class
