Imports NormeLor

''' <summary>
''' Slot view over the same object as S10_tq80_t; it reads that class's shared indexes, so
''' Initialize_slotindex must have run first.
''' </summary>
Public Class S10_Slots_tq80_t
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80_t.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Big screen name </summary>
    Public ReadOnly Property qmart() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80_t.slotindex_qmart) ' Big screen name
        End Get
    End Property
    ''' <summary> Big screen name </summary>
    Public ReadOnly Property qmartx() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80_t.slotindex_qmartx) ' Big screen name
        End Get
    End Property
End Class
