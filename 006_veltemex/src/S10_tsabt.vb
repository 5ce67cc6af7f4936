' Gives typed string access to four slots of ic, inherited from NormeLor.Any. Initialize_slotindex
' looks the indexes up by name once, and the properties read and write through ic.StringByIndex
' with them. Slot returns an S10_Slots_tsabt over the same ic, which uses those indexes with
' SlotByIndex.
Imports NormeLor

Public Class S10_tsabt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared, so one Initialize_slotindex call serves every instance; before that call, all four
    ''' hold 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_abtnr As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tsabt"
    End Sub
    ''' <summary>
    ''' Call this before any property or Slot use; the indexes found on this instance's ic are then
    ''' used for all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_abtnr = ic.IndexByName("abtnr")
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
    Public Property abtnr() As String
        Get
            Return ic.StringByIndex(slotindex_abtnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_abtnr) = value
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
    Public Function Slot() As S10_Slots_tsabt
        Return New S10_Slots_tsabt(ic)
    End Function
End Class
