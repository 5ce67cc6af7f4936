Imports NormeLor

''' <summary>
''' Slot view for tvagt; each property fetches its Slot through the wrapped object by the index held
''' in S10_tvagt.
''' </summary>
Public Class S10_Slots_tvagt
    ''' <summary>
    ''' Reassigning this retargets every property.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvagt.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Reason for Rejection of Quotations and Sales Orders </summary>
    Public ReadOnly Property abgru() As Slot
        Get
            Return ic.SlotByIndex(S10_tvagt.slotindex_abgru) ' Reason for Rejection of Quotations and Sales Orders
        End Get
    End Property
    ''' <summary> Description </summary>
    Public ReadOnly Property bezei() As Slot
        Get
            Return ic.SlotByIndex(S10_tvagt.slotindex_bezei) ' Description
        End Get
    End Property
End Class
