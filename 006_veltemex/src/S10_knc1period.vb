' Gives typed access to a period string and four decimal values stored in the object reached
' through ic, by looking up each value's slot position once by name and then reading and writing
' by that position. Initialize_slotindex fills the shared index fields, so it has to run before
' any property or the slot wrapper is used; until then every index holds the Integer default of 0.
' The index fields are Shared, so one lookup serves every instance, and a later call on any
' instance overwrites them for all. Slot hands the same ic to S10_Slots_knc1period, which returns
' slot objects rather than values.
Imports NormeLor

Public Class S10_knc1period
    Inherits Any

    Public Sub New()
        S10classname = "knc1period"
    End Sub

    Friend Shared slotindex_period As Integer

    Friend Shared slotindex_umxxh As Integer
    Friend Shared slotindex_umxxs As Integer
    Friend Shared slotindex_umxxu As Integer
    Friend Shared slotindex_umxxd As Integer

    Public Sub Initialize_slotindex()

        ' Each lookup uses the same name as the property that reads it, so a name spelled
        ' differently here would bind that property to another slot.
        slotindex_period = ic.IndexByName("period")

        slotindex_umxxh = ic.IndexByName("umxxh")
        slotindex_umxxs = ic.IndexByName("umxxs")
        slotindex_umxxu = ic.IndexByName("umxxu")
        slotindex_umxxd = ic.IndexByName("umxxd")

    End Sub

    Public Property period As String
        Get
            Return ic.StringByIndex(slotindex_period)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_period) = value
        End Set
    End Property


    Public Property umxxh As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxh)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxh) = value
        End Set
    End Property

    Public Property umxxs As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxs)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxs) = value
        End Set
    End Property

    Public Property umxxu As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxu)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxu) = value
        End Set
    End Property

    Public Property umxxd As [Decimal]
        Get
            Return ic.DecimalByIndex(slotindex_umxxd)
        End Get
        Set(value As [Decimal])
            ic.DecimalByIndex(slotindex_umxxd) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_knc1period
        ' A new wrapper is built on every call; it keeps this object's current ic, so its slots
        ' refer to the same values the typed properties read and write.
        Return New S10_Slots_knc1period(ic)
    End Function


End Class

Public Class S10_Slots_knc1period
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property period As NormeLor.Slot
        Get
            ' The index comes from S10_knc1period's shared fields, so these slots are correct only
            ' after Initialize_slotindex has run there.
            Return ic.SlotByIndex(S10_knc1period.slotindex_period)
        End Get

    End Property

    Public ReadOnly Property umxxh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1period.slotindex_umxxh)
        End Get

    End Property

    Public ReadOnly Property umxxs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1period.slotindex_umxxs)
        End Get

    End Property

    Public ReadOnly Property umxxu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1period.slotindex_umxxu)
        End Get

    End Property

    Public ReadOnly Property umxxd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knc1period.slotindex_umxxd)
        End Get

    End Property
End Class
