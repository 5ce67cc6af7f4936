''' <summary>
''' Slot view of a selattribute object. The indices are the shared fields of S10_selattribute, so
''' Initialize_slotindex must have run on some instance first. Otherwise all fifteen properties ask
''' for index 0.
''' </summary>
Public Class S10_Slots_selattribute
    ''' <summary>
    ''' This field is public, so a caller may swap the object. Each getter then reads from the new
    ''' one on its next call.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' The object is stored without a Nothing check. A null object fails only when a getter
        ' first calls SlotByIndex on it.
        ic = myic
    End Sub
    Public ReadOnly Property mark As NormeLor.Slot
        Get
            ' The index is read from the shared S10_selattribute field on each call. A field set
            ' after this wrapper was built is still used.
            Return ic.SlotByIndex(S10_selattribute.slotindex_mark)
        End Get
    End Property
    Public ReadOnly Property mark2 As NormeLor.Slot
        Get
            ' mark and mark2 have separate indices. If both are still 0, they return the same
            ' slot.
            Return ic.SlotByIndex(S10_selattribute.slotindex_mark2)
        End Get
    End Property
    Public ReadOnly Property fname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_fname)
        End Get
    End Property
    Public ReadOnly Property ftype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_ftype)
        End Get
    End Property
    Public ReadOnly Property label As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_label)
        End Get
    End Property
    Public ReadOnly Property heading As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_heading)
        End Get
    End Property
    Public ReadOnly Property input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_input)
        End Get
    End Property
    Public ReadOnly Property active As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_active)
        End Get
    End Property
    Public ReadOnly Property sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_sort)
        End Get
    End Property
    Public ReadOnly Property uppercase As NormeLor.Slot
        Get
            ' uppercase and lowercase are two independent slots. This wrapper does not keep them
            ' exclusive of each other.
            Return ic.SlotByIndex(S10_selattribute.slotindex_uppercase)
        End Get
    End Property
    Public ReadOnly Property lowercase As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_lowercase)
        End Get
    End Property
    Public ReadOnly Property width As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_width)
        End Get
    End Property
    Public ReadOnly Property maxsize As NormeLor.Slot
        Get
            ' width and maxsize are returned unchanged. Nothing here checks their values or
            ' relates one to the other.
            Return ic.SlotByIndex(S10_selattribute.slotindex_maxsize)
        End Get
    End Property
    Public ReadOnly Property position As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selattribute.slotindex_position)
        End Get
    End Property
    ''' <summary>
    ''' This slot holds an object reference. Typed access to it is given only by
    ''' S10_selattribute.tview.
    ''' </summary>
    Public ReadOnly Property tview As NormeLor.Slot
        Get
            ' This returns the Slot itself, not the object the slot refers to.
            Return ic.SlotByIndex(S10_selattribute.slotindex_tview)
        End Get
    End Property
End Class
