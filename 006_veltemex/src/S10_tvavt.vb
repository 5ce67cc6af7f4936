' Gives typed string access to four slots of ic, inherited from NormeLor.Any. Initialize_slotindex
' resolves the slot names to shared indexes, and each property reads or writes ic.StringByIndex at
' its index. Slot returns an S10_Slots_tvavt that reads the same indexes.
Imports NormeLor

Public Class S10_tvavt
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared, so a single Initialize_slotindex call covers every instance; Friend, so
    ''' S10_Slots_tvavt can read them. Each starts at 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_akver As Integer
    Friend Shared slotindex_vtext As Integer
    Sub New()
        S10classname = "tvavt"
    End Sub
    ''' <summary>
    ''' Run this before any property or Slot use, because the indexes found on this instance's ic
    ''' are applied to all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_akver = ic.IndexByName("akver")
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
    Public Property akver() As String
        Get
            Return ic.StringByIndex(slotindex_akver)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_akver) = value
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
    Public Function Slot() As S10_Slots_tvavt
        Return New S10_Slots_tvavt(ic)
    End Function
End Class
