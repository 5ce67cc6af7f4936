''' <summary>
''' Klasse til slots: debitor
''' </summary>
Public Class S10_Slots_debitor
    ''' <summary>
    ''' The object whose slots every property below hands out. The constructor sets it, but it is a
    ''' public field, so assigning a new object later redirects every later lookup.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Keeps the given object without copying or checking it. A Nothing argument is accepted here
    ''' and only fails when a property is first read.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' Each property reads the shared index from S10_debitor at call time and asks ic for the slot
    ''' at that position. Nothing is cached, so the result follows any later change to that index.
    ''' </summary>
    Public ReadOnly Property abcc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_abcc)
        End Get
    End Property


    Public ReadOnly Property bran As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_bran)
        End Get
    End Property


    Public ReadOnly Property companyname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_companyname)
        End Get
    End Property


    Public ReadOnly Property plort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_plort)
        End Get
    End Property


    Public ReadOnly Property linktelf1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_linktelf1)
        End Get
    End Property


    Public ReadOnly Property linkcity As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_linkcity)
        End Get
    End Property


    Public ReadOnly Property linkaddcontact As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_linkaddcontact)
        End Get
    End Property


    Public ReadOnly Property bran_text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_bran_text)
        End Get
    End Property


    ''' <summary>
    ''' This returns the Slot object itself rather than a string value, so callers can work with the
    ''' slot and are not limited to reading or assigning its text.
    ''' </summary>
    Public ReadOnly Property debitor_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_debitor_html)
        End Get
    End Property


    Public ReadOnly Property contacts As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_contacts)
        End Get
    End Property


    Public ReadOnly Property newcontact As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_newcontact)
        End Get
    End Property


    Public ReadOnly Property contacts_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_contacts_html)
        End Get
    End Property


    Public ReadOnly Property externals As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_externals)
        End Get
    End Property


    Public ReadOnly Property external As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_external)
        End Get
    End Property


    ''' <summary>
    ''' The slots only differ if the S10_debitor index fields hold distinct values; two properties
    ''' whose indexes are equal return the slot at the same position.
    ''' </summary>
    Public ReadOnly Property location_button As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_debitor.slotindex_location_button)
        End Get
    End Property


End Class
