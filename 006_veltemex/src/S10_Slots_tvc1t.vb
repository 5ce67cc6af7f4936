Imports NormeLor

''' <summary>
''' Slot view for tvc1t, reading S10_tvc1t's shared indexes on every call.
''' </summary>
Public Class S10_Slots_tvc1t
    ''' <summary>
    ''' Reassigning retargets both properties.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Account Assignment Category </summary>
    Public ReadOnly Property ktaer() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc1t.slotindex_ktaer) ' Account Assignment Category
        End Get
    End Property
    ''' <summary> Account assignment category name </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc1t.slotindex_vtext) ' Name
        End Get
    End Property
End Class
