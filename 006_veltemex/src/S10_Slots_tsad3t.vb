Imports NormeLor

''' <summary>
''' Slot view for tsad3t; title and title_medi are separate slots with their own indexes, which come
''' from S10_tsad3t and must be set first.
''' </summary>
Public Class S10_Slots_tsad3t
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Key </summary>
    Public ReadOnly Property langu() As Slot
        Get
            Return ic.SlotByIndex(S10_tsad3t.slotindex_langu) ' Language Key
        End Get
    End Property
    ''' <summary> Title </summary>
    Public ReadOnly Property title() As Slot
        Get
            Return ic.SlotByIndex(S10_tsad3t.slotindex_title) ' Title
        End Get
    End Property
    ''' <summary> Academic Title </summary>
    Public ReadOnly Property title_medi() As Slot
        Get
            Return ic.SlotByIndex(S10_tsad3t.slotindex_title_medi) ' Academic Title
        End Get
    End Property
End Class
