' Maps the slots of ic, inherited from NormeLor.Any, to typed string properties.
' Initialize_slotindex resolves each slot name to an index, and every getter and setter passes
' that index to ic.StringByIndex. Slot hands ic to S10_Slots_tq80_t, which reads the same indexes
' through SlotByIndex.
Imports NormeLor

Public Class S10_tq80_t
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared across instances, and Friend so S10_Slots_tq80_t can read them; each is 0 until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_qmart As Integer
    Friend Shared slotindex_qmartx As Integer
    Sub New()
        S10classname = "tq80_t"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_qmart = ic.IndexByName("qmart")
        slotindex_qmartx = ic.IndexByName("qmartx")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property qmart() As String
        Get
            Return ic.StringByIndex(slotindex_qmart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_qmart) = value
        End Set
    End Property
    Public Property qmartx() As String
        Get
            Return ic.StringByIndex(slotindex_qmartx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_qmartx) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_tq80_t
        Return New S10_Slots_tq80_t(ic)
    End Function
End Class
