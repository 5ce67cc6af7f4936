Imports NormeLor

''' <summary>
''' Slot view for tvc3t; each read asks the wrapped object for the slot at the index held by
''' S10_tvc3t.
''' </summary>
Public Class S10_Slots_tvc3t
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Account Assignment Group: Subassignment </summary>
    Public ReadOnly Property ktast() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc3t.slotindex_ktast) ' Account Assignment Group: Subassignment
        End Get
    End Property
    ''' <summary> Account assignment group sub-assignment value </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc3t.slotindex_vtext) ' Name
        End Get
    End Property
End Class
