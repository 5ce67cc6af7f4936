Imports NormeLor

''' <summary>
''' Slot view for tvakt; S10_tvakt.Initialize_slotindex must have run, or every property asks for
''' index 0.
''' </summary>
Public Class S10_Slots_tvakt
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvakt.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Sales Document Type </summary>
    Public ReadOnly Property auart() As Slot
        Get
            Return ic.SlotByIndex(S10_tvakt.slotindex_auart) ' Sales Document Type
        End Get
    End Property
    ''' <summary> Description </summary>
    Public ReadOnly Property bezei() As Slot
        Get
            Return ic.SlotByIndex(S10_tvakt.slotindex_bezei) ' Description
        End Get
    End Property
End Class
