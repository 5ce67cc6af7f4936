''' <summary>
''' Wraps a SmaragdObject and hands out its filename slot, located by the index S10_profile stores.
''' </summary>
Public Class S10_Slots_profile
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property filename As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_profile.slotindex_filename)
        End Get
    End Property
End Class
