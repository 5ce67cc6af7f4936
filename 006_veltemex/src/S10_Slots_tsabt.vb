Imports NormeLor

''' <summary>
''' Slot view for tsabt; S10_tsabt.Slot hands over its own object, so both views address the same
''' object.
''' </summary>
Public Class S10_Slots_tsabt
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            ' Each read asks the object for the slot anew; nothing is cached here.
            Return ic.SlotByIndex(S10_tsabt.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tsabt.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Sales Representative's Department </summary>
    Public ReadOnly Property abtnr() As Slot
        Get
            Return ic.SlotByIndex(S10_tsabt.slotindex_abtnr) ' Sales Representative's Department
        End Get
    End Property
    ''' <summary> Name etc. </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tsabt.slotindex_vtext) ' Name etc.
        End Get
    End Property
End Class
