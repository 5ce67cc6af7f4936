Imports NormeLor

''' <summary>
''' Slot view for tvc2t; indexes come from S10_tvc2t and must be set before use.
''' </summary>
Public Class S10_Slots_tvc2t
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Account Group </summary>
    Public ReadOnly Property ktagr() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc2t.slotindex_ktagr) ' Account Group
        End Get
    End Property
    ''' <summary> Account assignment group name </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tvc2t.slotindex_vtext) ' Name
        End Get
    End Property
End Class
