' Presents three slots of ic, inherited from NormeLor.Any, as strings. Initialize_slotindex looks
' up each index by name, and the getters and setters pass it to ic.StringByIndex. Slot gives an
' S10_Slots_tvast over the same ic and indexes.
Imports NormeLor

Public Class S10_tvast
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared across instances and Friend for S10_Slots_tvast; all three hold 0 until
    ''' Initialize_slotindex fills them.
    ''' </summary>
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_aufsp As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvast"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_aufsp = ic.IndexByName("aufsp")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property aufsp() As String
        Get
            Return ic.StringByIndex(slotindex_aufsp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufsp) = value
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
    Public Function Slot() As S10_Slots_tvast
        Return New S10_Slots_tvast(ic)
    End Function
End Class
