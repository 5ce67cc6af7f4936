Imports NormeLor

''' <summary>
''' Slot view for tvbrt; each property asks the wrapped object for the slot at the index held by
''' S10_tvbrt.
''' </summary>
Public Class S10_Slots_tvbrt
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            ' No caching; a later change of the shared index is seen on the next read.
            Return ic.SlotByIndex(S10_tvbrt.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvbrt.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Account Assignment Category for Costing </summary>
    Public ReadOnly Property bryth() As Slot
        Get
            Return ic.SlotByIndex(S10_tvbrt.slotindex_bryth) ' Account Assignment Category for Costing
        End Get
    End Property
    ''' <summary> Name </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvbrt.slotindex_vtext) ' Name
        End Get
    End Property
End Class
