' Presents two slots of ic, inherited from NormeLor.Any, as strings. They are read and written
' through ic.StringByIndex at indexes that Initialize_slotindex finds by name. Slot returns an
' S10_Slots_tvc2t over the same ic.
Imports NormeLor

Public Class S10_tvc2t
    Inherits NormeLor.Any
    Friend Shared slotindex_ktagr As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvc2t"
    End Sub
    ''' <summary>
    ''' Must run before the properties or Slot are used; the shared indexes stay 0 otherwise.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_ktagr = ic.IndexByName("ktagr")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
    Public Property ktagr() As String
        Get
            Return ic.StringByIndex(slotindex_ktagr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktagr) = value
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
    Public Function Slot() As S10_Slots_tvc2t
        Return New S10_Slots_tvc2t(ic)
    End Function
End Class
