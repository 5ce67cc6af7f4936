Imports NormeLor

''' <summary>
''' Slot view for tvak; indexes come from S10_tvak's shared fields, kept apart from tvakt's auart
''' index despite the same name.
''' </summary>
Public Class S10_Slots_tvak
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Client </summary>
    Public ReadOnly Property mandt() As Slot
        Get
            ' Nothing is cached; each read asks the object again.
            Return ic.SlotByIndex(S10_tvak.slotindex_mandt) ' Client
        End Get
    End Property
    ''' <summary> Sales Document Type </summary>
    Public ReadOnly Property auart() As Slot
        Get
            Return ic.SlotByIndex(S10_tvak.slotindex_auart) ' Sales Document Type
        End Get
    End Property
    ''' <summary> Customer/Material Pricing Procedure </summary>
    Public ReadOnly Property kopgr() As Slot
        Get
            Return ic.SlotByIndex(S10_tvak.slotindex_kopgr) ' Customer/Material Pricing Procedure
        End Get
    End Property
    ''' <summary> Sales Document Category </summary>
    Public ReadOnly Property vbtyp() As Slot
        Get
            Return ic.SlotByIndex(S10_tvak.slotindex_vbtyp) ' Sales Document Category
        End Get
    End Property
End Class
