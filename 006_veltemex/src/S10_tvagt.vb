' Exposes three slots of ic, inherited from NormeLor.Any, as strings. Initialize_slotindex
' resolves the slot names to indexes, and the getters and setters hand those indexes to
' ic.StringByIndex. Slot wraps ic in S10_Slots_tvagt, which uses the same indexes.
Imports NormeLor

Public Class S10_tvagt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared by every instance and read by S10_Slots_tvagt; until Initialize_slotindex runs, each
    ''' is 0.
    ''' </summary>
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_abgru As Integer
    Friend Shared slotindex_bezei As Integer
    Sub New()
        S10classname = "tvagt"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_abgru = ic.IndexByName("abgru")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property abgru() As String
        Get
            Return ic.StringByIndex(slotindex_abgru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_abgru) = value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bezei) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_tvagt
        Return New S10_Slots_tvagt(ic)
    End Function
End Class
