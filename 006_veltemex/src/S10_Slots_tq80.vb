Imports NormeLor

''' <summary>
''' Slot view for tq80 rows. Each property returns the Slot object for one field instead of its
''' string, using an index held by S10_tq80.
''' </summary>
Public Class S10_Slots_tq80
    ''' <summary>
    ''' Public and writable: assigning another object here redirects every property below without
    ''' building a new view.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' The object is stored as given; nothing checks it until a property calls into it.
    ''' </summary>
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            ' The index is read from S10_tq80's shared field on every call, so it must be set
            ' before any property here is used; an Integer field never set is 0.
            Return ic.SlotByIndex(S10_tq80.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Big screen name </summary>
    Public ReadOnly Property qmart() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_qmart) ' Big screen name
        End Get
    End Property
    ''' <summary> Shift entry </summary>
    Public ReadOnly Property qmtyp() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_qmtyp) ' Shift entry
        End Get
    End Property
    ''' <summary> Business string </summary>
    Public ReadOnly Property rbnr() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_rbnr) ' Business string
        End Get
    End Property
    ''' <summary> Source screen name </summary>
    Public ReadOnly Property herkz() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_herkz) ' Source screen name
        End Get
    End Property
    ''' <summary> Short comment </summary>
    Public ReadOnly Property bezzt() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_bezzt) ' Short comment
        End Get
    End Property
    ''' <summary> Quality notification type is used internally </summary>
    Public ReadOnly Property qmnuk() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_qmnuk) ' Quality notification type is used internally
        End Get
    End Property
    ''' <summary> Sales Document Type </summary>
    Public ReadOnly Property auart() As Slot
        Get
            ' Same field name as the sales document type in tvak and tvakt, but this reads the
            ' tq80 index only; each class keeps its own shared index.
            Return ic.SlotByIndex(S10_tq80.slotindex_auart) ' Sales Document Type
        End Get
    End Property
    ''' <summary> Header processing schema </summary>
    Public ReadOnly Property hscrtp() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_hscrtp) ' Header processing schema
        End Get
    End Property
    ''' <summary> Item processing schema </summary>
    Public ReadOnly Property oscrtp() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_oscrtp) ' Item processing schema
        End Get
    End Property
    ''' <summary> Scheme for status linking between order and quotation items </summary>
    Public ReadOnly Property pscrtp() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_pscrtp) ' Scheme for status linking between order and quotation items
        End Get
    End Property
    ''' <summary> Work preparation group </summary>
    Public ReadOnly Property pargr() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_pargr) ' Work preparation group
        End Get
    End Property
    ''' <summary> Status profile (strategy for calculating quality notification status) </summary>
    Public ReadOnly Property stsma() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_stsma) ' Status profile (strategy for calculating quality notification status)
        End Get
    End Property
    ''' <summary> Status profile (strategy for calculating status system status) </summary>
    Public ReadOnly Property smstsma() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_smstsma) ' Status profile (strategy for calculating status system status)
        End Get
    End Property
    ''' <summary> Price List Type indicator </summary>
    Public ReadOnly Property artpr() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_artpr) ' Price List Type indicator
        End Get
    End Property
    ''' <summary> Quality notification description: Heading </summary>
    Public ReadOnly Property qmltxt01() As Slot
        Get
            ' Heading and long text are separate slots with their own indexes.
            Return ic.SlotByIndex(S10_tq80.slotindex_qmltxt01) ' Quality notification description: Heading
        End Get
    End Property
    ''' <summary> Quality notification description: Long text </summary>
    Public ReadOnly Property qmltxt02() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_qmltxt02) ' Quality notification description: Long text
        End Get
    End Property
    ''' <summary> Complaint Reasons </summary>
    Public ReadOnly Property sakat() As Slot
        Get
            Return ic.SlotByIndex(S10_tq80.slotindex_sakat) ' Complaint Reasons
        End Get
    End Property
End Class
