Imports NormeLor

''' <summary>
''' Slot view for tstct; reads S10_tstct's shared indexes on every call, so those must be filled
''' before tcode or ttext is read.
''' </summary>
Public Class S10_Slots_tstct
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language key in original language (SY-LANGU)</summary>
    Public ReadOnly Property sprsl() As Slot
        Get
            Return ic.SlotByIndex(S10_tstct.slotindex_sprsl) ' Language key in original language (SY-LANGU)
        End Get
    End Property
    ''' <summary> Transaction Code </summary>
    Public ReadOnly Property tcode() As Slot
        Get
            Return ic.SlotByIndex(S10_tstct.slotindex_tcode) ' Transaction Code
        End Get
    End Property
    ''' <summary> Transaction Short Text</summary>
    Public ReadOnly Property ttext() As Slot
        Get
            Return ic.SlotByIndex(S10_tstct.slotindex_ttext) ' Transaction Short Text
        End Get
    End Property
End Class
