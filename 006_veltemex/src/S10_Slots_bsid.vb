''' <summary>
''' Gives typed, read-only access to the Slot objects of a NormeLor.SmaragdObject, one property per
''' field, without reading or writing the field values themselves. The wrapped object is passed to
''' the constructor and kept in ic, and each getter hands a shared index from S10_bsid to
''' ic.SlotByIndex and returns whatever Slot that call yields. The indexes live on S10_bsid, not
''' here, so they must be set before any property is read, since Integer fields never assigned hold
''' 0 and would send every getter to the same index.
''' </summary>
Public Class S10_Slots_bsid
    ''' <summary>
    ''' Public and mutable, so outside code can point the wrapper at another object after
    ''' construction, and every property reads ic at call time and follows such a change.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ' Only the reference is stored, with no check, so if myic is Nothing the failure comes
        ' later as a NullReferenceException on the first property read, not here.
        ic = myic
    End Sub


    ''' <summary>
    ''' Each property name matches a slotindex_ field on S10_bsid, and adding a slot here means
    ''' adding that field there too, or the reference will not compile.
    ''' </summary>
    Public ReadOnly Property bukrs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_bukrs)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property umsks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_umsks)
        End Get
    End Property
    Public ReadOnly Property umskz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_umskz)
        End Get
    End Property
    Public ReadOnly Property augdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_augdt)
        End Get
    End Property
    Public ReadOnly Property augbl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_augbl)
        End Get
    End Property
    Public ReadOnly Property zuonr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zuonr)
        End Get
    End Property
    Public ReadOnly Property gjahr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_gjahr)
        End Get
    End Property
    Public ReadOnly Property belnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_belnr)
        End Get
    End Property
    Public ReadOnly Property buzei As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_buzei)
        End Get
    End Property
    Public ReadOnly Property budat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_budat)
        End Get
    End Property
    Public ReadOnly Property blart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_blart)
        End Get
    End Property
    Public ReadOnly Property bschl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_bschl)
        End Get
    End Property
    Public ReadOnly Property shkzg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_shkzg)
        End Get
    End Property
    Public ReadOnly Property dmbtr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_dmbtr)
        End Get
    End Property
    Public ReadOnly Property zfbdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zfbdt)
        End Get
    End Property
    Public ReadOnly Property zterm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zterm)
        End Get
    End Property
    Public ReadOnly Property zbd1t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zbd1t)
        End Get
    End Property
    Public ReadOnly Property zbd2t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zbd2t)
        End Get
    End Property
    Public ReadOnly Property zbd3t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zbd3t)
        End Get
    End Property
    Public ReadOnly Property zbd1p As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zbd1p)
        End Get
    End Property
    Public ReadOnly Property zbd2p As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_zbd2p)
        End Get
    End Property
    Public ReadOnly Property madat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_madat)
        End Get
    End Property
    Public ReadOnly Property manst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_manst)
        End Get
    End Property
    Public ReadOnly Property duedate As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_duedate)
        End Get
    End Property
    Public ReadOnly Property duedays As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_bsid.slotindex_duedays)
        End Get
    End Property
    Public ReadOnly Property bslttext As NormeLor.Slot
        Get
            ' Nothing is cached: each read, here and above, calls SlotByIndex again, so the result
            ' reflects ic and the shared index as they stand at that moment.
            Return ic.SlotByIndex(S10_bsid.slotindex_bslttext)
        End Get
    End Property

End Class
