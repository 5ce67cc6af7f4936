Imports NormeLor

''' <summary>
''' Slot view for tspat; properties return Slot objects, so callers reach a field's slot rather than
''' only its string value.
''' </summary>
Public Class S10_Slots_tspat
    ''' <summary>
    ''' Reassigning this redirects all four properties.
    ''' </summary>
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            Return ic.SlotByIndex(S10_tspat.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tspat.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Division </summary>
    Public ReadOnly Property spart() As Slot
        Get
            Return ic.SlotByIndex(S10_tspat.slotindex_spart) ' Division
        End Get
    End Property
    ''' <summary> Name etc. </summary>
    Public ReadOnly Property vtext() As Slot
        Get
            Return ic.SlotByIndex(S10_tspat.slotindex_vtext) ' Name etc.
        End Get
    End Property
End Class
