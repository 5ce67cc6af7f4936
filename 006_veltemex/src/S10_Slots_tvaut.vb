Imports NormeLor

''' <summary>
''' Slot view for tvaut over the object given to the constructor, stored without any check.
''' </summary>
Public Class S10_Slots_tvaut
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            Return ic.SlotByIndex(S10_tvaut.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Language Key </summary>
    Public ReadOnly Property spras() As Slot
        Get
            Return ic.SlotByIndex(S10_tvaut.slotindex_spras) ' Language Key
        End Get
    End Property
    ''' <summary> Reason for Cancellation </summary>
    Public ReadOnly Property augru() As Slot
        Get
            ' Index read from S10_tvaut on every call, so a later Initialize_slotindex takes
            ' effect here too.
            Return ic.SlotByIndex(S10_tvaut.slotindex_augru) ' Reason for Cancellation
        End Get
    End Property
    ''' <summary> Description </summary>
    Public ReadOnly Property bezei() As Slot
        Get
            Return ic.SlotByIndex(S10_tvaut.slotindex_bezei) ' Description
        End Get
    End Property
End Class
