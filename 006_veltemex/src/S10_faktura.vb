'''<summary>
'''Hozzáférési osztály
'''</summary>
Public Class faktura
    Inherits S10_faktura
End Class

'''<summary>
'''PartnerObject osztály.
'''</summary>
Public Class S10_faktura
    Inherits NormeLor.Any
    ''' <summary>
    ''' Runs before any index lookup is possible; it only sets the inherited S10classname to
    ''' "faktura", and the shared slot indices below stay untouched until Initialize_slotindex is
    ''' called.
    ''' </summary>
    Sub New()
        S10classname = "faktura"
    End Sub

    ''' <summary>
    ''' These indices are Shared, so one call to Initialize_slotindex serves every faktura instance
    ''' and the S10_Slots_faktura wrapper. Until that call each index stays at the Integer default
    ''' 0, and all five properties would then hit the same slot 0. The indices come from one
    ''' instance's ic, so every instance must use the same name-to-index layout.
    ''' </summary>
    Friend Shared slotindex_bu As Integer
    Friend Shared slotindex_nf As Integer
    Friend Shared slotindex_nu As Integer
    Friend Shared slotindex_db1epvb As Integer
    Friend Shared slotindex_db1epva As Integer


    '''<summary>
    ''' Tételek beállítása
    '''</summary>
    Public Shadows Sub Initialize_slotindex()
        ' Shadows hides the base member, so this lookup runs only when called through an
        ' S10_faktura or derived reference, not through an NormeLor.Any reference.
        slotindex_bu = ic.IndexByName("bu")
        slotindex_nf = ic.IndexByName("nf")
        slotindex_nu = ic.IndexByName("nu")
        slotindex_db1epvb = ic.IndexByName("db1epvb")
        slotindex_db1epva = ic.IndexByName("db1epva")

    End Sub


    ''' <summary>
    ''' Reads and writes go straight to ic on each access, with no local copy; for example, if
    ''' IndexByName("bu") returned 3, both Get and Set use ic.DecimalByIndex(3).
    ''' </summary>
    Public Property bu() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_bu)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_bu) = Value
        End Set
    End Property

    Public Property nf() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_nf)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_nf) = Value
        End Set
    End Property

    Public Property nu() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_nu)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_nu) = Value
        End Set
    End Property

    Public Property db1epvb() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_db1epvb)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_db1epvb) = Value
        End Set
    End Property

    Public Property db1epva() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_db1epva)
        End Get
        Set(ByVal Value As Decimal)
            ic.DecimalByIndex(slotindex_db1epva) = Value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_faktura around this object's ic, so wrappers taken at
    ''' different times still reach the same underlying object.
    ''' </summary>
    Public Function Slot() As S10_Slots_faktura
        Slot = New S10_Slots_faktura(Me.ic)
    End Function
End Class


''' <summary>
''' Exposes the slot objects themselves rather than their Decimal values, reusing S10_faktura's
''' Friend shared indices; this is why it must live in the same assembly and why
''' S10_faktura.Initialize_slotindex has to run first.
''' </summary>
Public Class S10_Slots_faktura
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property bu() As NormeLor.Slot
        Get
            bu = ic.SlotByIndex(S10_faktura.slotindex_bu)
        End Get
    End Property
    Public ReadOnly Property nf() As NormeLor.Slot
        Get
            nf = ic.SlotByIndex(S10_faktura.slotindex_nf)
        End Get
    End Property
    Public ReadOnly Property nu() As NormeLor.Slot
        Get
            nu = ic.SlotByIndex(S10_faktura.slotindex_nu)
        End Get
    End Property
    Public ReadOnly Property db1epvb() As NormeLor.Slot
        Get
            db1epvb = ic.SlotByIndex(S10_faktura.slotindex_db1epvb)
        End Get
    End Property
    Public ReadOnly Property db1epva() As NormeLor.Slot
        Get
            db1epva = ic.SlotByIndex(S10_faktura.slotindex_db1epva)
        End Get
    End Property

End Class
