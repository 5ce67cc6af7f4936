' Turns four named slots of ic, inherited from NormeLor.Any, into string properties.
' Initialize_slotindex fills the shared indexes by name lookup, and each property then reads or
' writes ic.StringByIndex at its index. Slot exposes the same slots as Slot objects through
' S10_Slots_tspat.
Imports NormeLor

Public Class S10_tspat
    Inherits NormeLor.Any
    ''' <summary>
    ''' One set of indexes shared by all instances and read directly by S10_Slots_tspat; each is 0
    ''' until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tspat"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_spart = ic.IndexByName("spart")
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
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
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
    ''' Creates a fresh wrapper on each call and hands it this object's ic; the wrapper resolves
    ''' nothing itself and depends on the shared indexes above.
    ''' </summary>
    Public Function Slot() As S10_Slots_tspat
        Return New S10_Slots_tspat(ic)
    End Function
End Class
