' Gives four slots of ic, inherited from NormeLor.Any, typed string properties. Indexes come from
' name lookups in Initialize_slotindex and are then used by every getter and setter with
' ic.StringByIndex. Slot returns an S10_Slots_tvak over ic that reads the same indexes.
Imports NormeLor

Public Class S10_tvak
    Inherits NormeLor.Any
    ''' <summary>
    ''' Shared, so the indexes resolved once apply to every instance; Friend, so S10_Slots_tvak can
    ''' use them. Each starts at 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_kopgr As Integer
    Friend Shared slotindex_vbtyp As Integer
    Sub New()
        S10classname = "tvak"
    End Sub
    ''' <summary>
    ''' Needed before any property or Slot use; the lookups use this instance's ic, and the results
    ''' are used for all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_kopgr = ic.IndexByName("kopgr")
        slotindex_vbtyp = ic.IndexByName("vbtyp")
    End Sub
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property auart() As String
        Get
            Return ic.StringByIndex(slotindex_auart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property
    Public Property kopgr() As String
        Get
            Return ic.StringByIndex(slotindex_kopgr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kopgr) = value
        End Set
    End Property
    Public Property vbtyp() As String
        Get
            Return ic.StringByIndex(slotindex_vbtyp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbtyp) = value
        End Set
    End Property
    Public Function Slot() As S10_Slots_tvak
        Return New S10_Slots_tvak(ic)
    End Function
End Class
