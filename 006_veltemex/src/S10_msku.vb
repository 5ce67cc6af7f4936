''' <summary>
''' Gives typed access to an msku object: five String properties and kulab as a Decimal, each mapped
''' to an entry of the inherited ic through a shared slotindex field. Initialize_slotindex resolves
''' all six positions by name and has to run before any property is used, because the fields start
''' at 0. Slot() returns an S10_Slots_msku over the same ic for callers that need the Slot entries
''' rather than their values.
''' </summary>
Public Class S10_msku
    Inherits NormeLor.Any

    Public Sub New()
        ' Only the inherited class name is set; ic is not assigned here.
        Me.S10classname = "msku"
    End Sub
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_werks As Integer
    Friend Shared slotindex_charg As Integer
    Friend Shared slotindex_sobkz As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_kulab As Integer
    ''' <summary>
    ''' Writes the shared fields from this instance's ic, so whichever instance calls it last
    ''' decides the indexes that all instances use.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_matnr = Me.ic.IndexByName("matnr")
        slotindex_werks = Me.ic.IndexByName("werks")
        slotindex_charg = Me.ic.IndexByName("charg")
        slotindex_sobkz = Me.ic.IndexByName("sobkz")
        slotindex_kunnr = Me.ic.IndexByName("kunnr")
        slotindex_kulab = Me.ic.IndexByName("kulab")
    End Sub
    Public Property matnr() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_msku.slotindex_matnr) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_msku.slotindex_matnr)
        End Get
    End Property
    Public Property werks() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_msku.slotindex_werks) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_msku.slotindex_werks)
        End Get
    End Property
    Public Property charg() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_msku.slotindex_charg) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_msku.slotindex_charg)
        End Get
    End Property
    Public Property sobkz() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_msku.slotindex_sobkz) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_msku.slotindex_sobkz)
        End Get
    End Property
    Public Property kunnr() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_msku.slotindex_kunnr) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_msku.slotindex_kunnr)
        End Get
    End Property
    ''' <summary>
    ''' kulab uses DecimalByIndex, while the other five properties use StringByIndex.
    ''' </summary>
    Public Property kulab() As Decimal
        Set(value As Decimal)
            Me.ic.DecimalByIndex(S10_msku.slotindex_kulab) = value
        End Set
        Get
            Return Me.ic.DecimalByIndex(S10_msku.slotindex_kulab)
        End Get
    End Property
    ''' <summary>
    ''' Builds a new wrapper on every call, handed this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_msku
        Slot = New S10_Slots_msku(Me.ic)
    End Function
End Class
''' <summary>
''' Returns the six positions as Slot values, reading the indexes from S10_msku at each access.
''' </summary>
Public Class S10_Slots_msku
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property charg As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_charg)
        End Get
    End Property
    Public ReadOnly Property sobkz As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_sobkz)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property kulab As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_msku.slotindex_kulab)
        End Get
    End Property
End Class
