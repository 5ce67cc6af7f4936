''' <summary>
''' Gives named, read-only access to four slots of the object passed to the constructor. Each getter
''' looks up its slot by an index constant from S10_knkk on every read, with no caching, so
''' reassigning the public ic field changes what later reads return.
''' </summary>
Public Class S10_Slots_knkk
    Public ic As NormeLor.SmaragdObject

    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knkk.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knkk.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property kkber As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knkk.slotindex_kkber)
        End Get
    End Property
    Public ReadOnly Property klimk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knkk.slotindex_klimk)
        End Get
    End Property
End Class
