Imports NormeLor

''' <summary>
''' Slot view for tvavt; properties return Slot objects fetched by the shared indexes of S10_tvavt,
''' so those must be set first.
''' </summary>
Public Class S10_Slots_tvavt
    ''' <summary>
    ''' Reassigning retargets all four properties.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            Return ic.SlotByIndex(S10_tvavt.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvavt.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Access Sequence </summary>
    Public ReadOnly Property akver() As Slot
        Get
            Return ic.SlotByIndex(S10_tvavt.slotindex_akver) ' Access Sequence
        End Get
    End Property
    ''' <summary> Name etc. </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvavt.slotindex_vtext) ' Name etc.
        End Get
    End Property
End Class
