' Gives named access to the slots of one NormeLor.SmaragdObject, held in ic. The constructor
' stores that object. Each read-only property passes a matching index constant from
' S10_consignment to ic.SlotByIndex and returns the Slot it gets back. Nothing is cached here, so
' every property read asks ic again, and the result follows whatever object ic refers to at that
' moment.
Imports NormeLor

''' <summary>
''' Wraps one NormeLor.obj and hands out its slots as NormeLor.Slot objects rather than values. Callers
''' then work on the slot itself.
''' </summary>
Public Class S10_Slots_consignment
    ''' <summary>
    ''' This field is public and writable, so any caller can swap the wrapped object. Property reads
    ''' after the swap resolve against the new object. Slot references that callers already hold are
    ''' not touched by this class.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores myic as given, with no check. A Nothing argument is accepted here and only matters
    ''' once a property dereferences ic.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Every property below uses the same pattern. Its index is the S10_consignment constant named
    ''' slotindex_ followed by the property name, so the mapping from name to position is kept in
    ''' that class, not in this one.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            ' Assigning to the property's own name sets the Get result in VB. The Slot object
            ' itself is returned rather than the value it holds.
            mandt = ic.SlotByIndex(S10_consignment.slotindex_mandt)
        End Get
    End Property

    Public ReadOnly Property matnr() As NormeLor.Slot
        Get
            ' Each read calls SlotByIndex anew, so reading matnr twice makes two lookups against
            ' ic.
            matnr = ic.SlotByIndex(S10_consignment.slotindex_matnr)
        End Get
    End Property

    Public ReadOnly Property werks() As NormeLor.Slot
        Get
            werks = ic.SlotByIndex(S10_consignment.slotindex_werks)
        End Get
    End Property

    Public ReadOnly Property charg() As NormeLor.Slot
        Get
            charg = ic.SlotByIndex(S10_consignment.slotindex_charg)
        End Get
    End Property

    Public ReadOnly Property sobkz() As NormeLor.Slot
        Get
            sobkz = ic.SlotByIndex(S10_consignment.slotindex_sobkz)
        End Get
    End Property

    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            kunnr = ic.SlotByIndex(S10_consignment.slotindex_kunnr)
        End Get
    End Property

    Public ReadOnly Property lfgja() As NormeLor.Slot
        Get
            lfgja = ic.SlotByIndex(S10_consignment.slotindex_lfgja)
        End Get
    End Property

    Public ReadOnly Property lfmon() As NormeLor.Slot
        Get
            lfmon = ic.SlotByIndex(S10_consignment.slotindex_lfmon)
        End Get
    End Property

    Public ReadOnly Property kuspr() As NormeLor.Slot
        Get
            kuspr = ic.SlotByIndex(S10_consignment.slotindex_kuspr)
        End Get
    End Property

    Public ReadOnly Property kulab() As NormeLor.Slot
        Get
            kulab = ic.SlotByIndex(S10_consignment.slotindex_kulab)
        End Get
    End Property

    Public ReadOnly Property kuins() As NormeLor.Slot
        Get
            ' The correct slot depends only on S10_consignment.slotindex_kuins. If the constants
            ' there are reordered, this property follows them without any change here.
            kuins = ic.SlotByIndex(S10_consignment.slotindex_kuins)
        End Get
    End Property

    Public ReadOnly Property kuvla() As NormeLor.Slot
        Get
            kuvla = ic.SlotByIndex(S10_consignment.slotindex_kuvla)
        End Get
    End Property

    Public ReadOnly Property kuvin() As NormeLor.Slot
        Get
            kuvin = ic.SlotByIndex(S10_consignment.slotindex_kuvin)
        End Get
    End Property

    Public ReadOnly Property kuill() As NormeLor.Slot
        Get
            kuill = ic.SlotByIndex(S10_consignment.slotindex_kuill)
        End Get
    End Property

    Public ReadOnly Property kuilq() As NormeLor.Slot
        Get
            kuilq = ic.SlotByIndex(S10_consignment.slotindex_kuilq)
        End Get
    End Property

    Public ReadOnly Property kuvll() As NormeLor.Slot
        Get
            kuvll = ic.SlotByIndex(S10_consignment.slotindex_kuvll)
        End Get
    End Property

    Public ReadOnly Property kuvlq() As NormeLor.Slot
        Get
            kuvlq = ic.SlotByIndex(S10_consignment.slotindex_kuvlq)
        End Get
    End Property

    Public ReadOnly Property kufll() As NormeLor.Slot
        Get
            kufll = ic.SlotByIndex(S10_consignment.slotindex_kufll)
        End Get
    End Property

    Public ReadOnly Property kuflq() As NormeLor.Slot
        Get
            kuflq = ic.SlotByIndex(S10_consignment.slotindex_kuflq)
        End Get
    End Property

    Public ReadOnly Property kudll() As NormeLor.Slot
        Get
            kudll = ic.SlotByIndex(S10_consignment.slotindex_kudll)
        End Get
    End Property

    Public ReadOnly Property kuein() As NormeLor.Slot
        Get
            kuein = ic.SlotByIndex(S10_consignment.slotindex_kuein)
        End Get
    End Property

    Public ReadOnly Property kuvei() As NormeLor.Slot
        Get
            kuvei = ic.SlotByIndex(S10_consignment.slotindex_kuvei)
        End Get
    End Property

    Public ReadOnly Property ersda() As NormeLor.Slot
        Get
            ersda = ic.SlotByIndex(S10_consignment.slotindex_ersda)
        End Get
    End Property

    Public ReadOnly Property kujin() As NormeLor.Slot
        Get
            kujin = ic.SlotByIndex(S10_consignment.slotindex_kujin)
        End Get
    End Property

    Public ReadOnly Property kurue() As NormeLor.Slot
        Get
            kurue = ic.SlotByIndex(S10_consignment.slotindex_kurue)
        End Get
    End Property

    Public ReadOnly Property kuuml() As NormeLor.Slot
        Get
            kuuml = ic.SlotByIndex(S10_consignment.slotindex_kuuml)
        End Get
    End Property

    Public ReadOnly Property sobkz_text() As NormeLor.Slot
        Get
            ' sobkz_text has its own index constant, separate from the one that sobkz uses. The
            ' two properties reach different slots only if those constants differ.
            sobkz_text = ic.SlotByIndex(S10_consignment.slotindex_sobkz_text)
        End Get
    End Property

    Public ReadOnly Property maktx() As NormeLor.Slot
        Get
            maktx = ic.SlotByIndex(S10_consignment.slotindex_maktx)
        End Get
    End Property

    Public ReadOnly Property meins() As NormeLor.Slot
        Get
            meins = ic.SlotByIndex(S10_consignment.slotindex_meins)
        End Get
    End Property

    Public ReadOnly Property isconsi() As NormeLor.Slot
        Get
            ' The last accessor follows the same shape as the others. A new slot needs both a
            ' slotindex_ constant in S10_consignment and a property written like this one.
            isconsi = ic.SlotByIndex(S10_consignment.slotindex_isconsi)
        End Get
    End Property

End Class
