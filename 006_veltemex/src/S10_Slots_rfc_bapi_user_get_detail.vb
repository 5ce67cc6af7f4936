''' <summary>
''' Hands out the NormeLor.Slot objects for the cache_results, username and address slots of the
''' wrapped SmaragdObject, each looked up on every read by the slot index held in a shared field of
''' S10_rfc_bapi_user_get_detail.
''' </summary>
Public Class S10_Slots_rfc_bapi_user_get_detail
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property cache_results() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_user_get_detail.slotindex_cache_results)
        End Get
    End Property

    Public ReadOnly Property username() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_user_get_detail.slotindex_username)
        End Get
    End Property

    Public ReadOnly Property address() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_user_get_detail.slotindex_address)
        End Get
    End Property

End Class
