Imports NormeLor

''' <summary>
''' Slot view for tvast; each read goes to the wrapped object with an index from S10_tvast.
''' </summary>
Public Class S10_Slots_tvast
    ''' <summary>
    ''' Reassigning retargets all three properties.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvast.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Order Status </summary>
    Public ReadOnly Property aufsp() As Slot
        Get
            Return ic.SlotByIndex(S10_tvast.slotindex_aufsp) ' Order Status
        End Get
    End Property
    ''' <summary> Name etc. </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvast.slotindex_vtext) ' Name etc.
        End Get
    End Property
End Class
