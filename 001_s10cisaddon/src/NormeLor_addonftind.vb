' Gives typed access to eight named fields of a NormeLor object: seven strings and one DateTime,
' bdter. S10_Slots_addonftind returns the slot behind each field instead of its value.
' Initialize_slotindex looks each position up by name once and stores it in a Shared field, which
' every instance and the slots wrapper then read, so it has to run before any of them is used.
Imports NormeLor
Public Class S10_addonftind
    Inherits NormeLor.Any

    ''' <summary>
    ''' Shared, so one lookup serves all instances; Friend makes it visible to S10_Slots_addonftind
    ''' in the same assembly.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Public Property mandt() As String
        Get
            mandt = CType(ic.StringByIndex(slotindex_mandt), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Friend Shared slotindex_werks As Integer
    Public Property werks() As String
        Get
            werks = CType(ic.StringByIndex(slotindex_werks), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    Friend Shared slotindex_matnr As Integer
    Public Property matnr() As String
        Get
            matnr = CType(ic.StringByIndex(slotindex_matnr), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Friend Shared slotindex_rsnum As Integer
    Public Property rsnum() As String
        Get
            rsnum = CType(ic.StringByIndex(slotindex_rsnum), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsnum) = value
        End Set
    End Property
    Friend Shared slotindex_rspos As Integer
    Public Property rspos() As String
        Get
            rspos = CType(ic.StringByIndex(slotindex_rspos), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rspos) = value
        End Set
    End Property
    Friend Shared slotindex_rsart As Integer
    Public Property rsart() As String
        Get
            rsart = CType(ic.StringByIndex(slotindex_rsart), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsart) = value
        End Set
    End Property
    Friend Shared slotindex_bdter As Integer
    ''' <summary>
    ''' The only non-string field; it reads and writes through DateByIndex rather than
    ''' StringByIndex.
    ''' </summary>
    Public Property bdter() As DateTime
        Get
            ' If DateByIndex yields Nothing, CType gives the default DateTime rather than Nothing,
            ' so an empty slot cannot be told apart from that value here.
            bdter = CType(ic.DateByIndex(slotindex_bdter), DateTime)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_bdter) = value
        End Set
    End Property
    Friend Shared slotindex_aufnr As Integer
    ''' <summary>
    ''' This aufnr has its own index, separate from S10_addonaufk.slotindex_aufnr, because each
    ''' class keeps its own Shared fields even where the names match.
    ''' </summary>
    Public Property aufnr() As String
        Get
            aufnr = CType(ic.StringByIndex(slotindex_aufnr), String)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property

    Public Sub New()
        S10classname = "addonftind"
    End Sub
    ''' <summary>
    ''' Sets all eight indices together; a second call from any instance replaces them for every
    ''' instance.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_rsnum = ic.IndexByName("rsnum")
        slotindex_rspos = ic.IndexByName("rspos")
        slotindex_rsart = ic.IndexByName("rsart")
        slotindex_bdter = ic.IndexByName("bdter")
        slotindex_aufnr = ic.IndexByName("aufnr")
    End Sub
    Public Function Slot() As S10_Slots_addonftind
        ' A new wrapper on each call, built around this object's ic.
        Slot = New S10_Slots_addonftind(ic)
    End Function
End Class
''' <summary>
''' Stores no indices; each property reads S10_addonftind's Shared index when accessed, so results
''' change if Initialize_slotindex runs again.
''' </summary>
Public Class S10_Slots_addonftind
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            mandt = ic.SlotByIndex(S10_addonftind.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property werks() As NormeLor.Slot
        Get
            werks = ic.SlotByIndex(S10_addonftind.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property matnr() As NormeLor.Slot
        Get
            matnr = ic.SlotByIndex(S10_addonftind.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property rsnum() As NormeLor.Slot
        Get
            rsnum = ic.SlotByIndex(S10_addonftind.slotindex_rsnum)
        End Get
    End Property
    Public ReadOnly Property rspos() As NormeLor.Slot
        Get
            rspos = ic.SlotByIndex(S10_addonftind.slotindex_rspos)
        End Get
    End Property
    Public ReadOnly Property rsart() As NormeLor.Slot
        Get
            rsart = ic.SlotByIndex(S10_addonftind.slotindex_rsart)
        End Get
    End Property
    Public ReadOnly Property bdter() As NormeLor.Slot
        Get
            ' Returns the slot for bdter, not the DateTime, so no CType conversion happens here.
            bdter = ic.SlotByIndex(S10_addonftind.slotindex_bdter)
        End Get
    End Property
    Public ReadOnly Property aufnr() As NormeLor.Slot
        Get
            aufnr = ic.SlotByIndex(S10_addonftind.slotindex_aufnr)
        End Get
    End Property
End Class
