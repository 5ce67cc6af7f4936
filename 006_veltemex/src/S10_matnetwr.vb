''' <summary>
''' Gives typed access to a matnetwr object: five String properties and one Decimal property each
''' read or write an entry of the inherited ic, at a position stored in a shared slotindex field.
''' Initialize_slotindex fills those six fields from slot names and must run before any accessor,
''' because until then they are all 0. Slot() wraps the same ic in S10_Slots_matnetwr for access to
''' the Slot entries themselves.
''' </summary>
Public Class S10_matnetwr
    Inherits NormeLor.Any

    Public Sub New()
        ' Sets only the inherited class name; ic is not assigned here.
        Me.S10classname = "matnetwr"
    End Sub
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_arktx As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_netwrperc As Integer
    Friend Shared slotindex_waers As Integer
    Friend Shared slotindex_materialnumber As Integer
    ''' <summary>
    ''' The targets are shared, so one call configures every instance, and a later call overwrites
    ''' the indexes for all.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_matnr = Me.ic.IndexByName("matnr")
        slotindex_arktx = Me.ic.IndexByName("arktx")
        slotindex_netwr = Me.ic.IndexByName("netwr")
        slotindex_netwrperc = Me.ic.IndexByName("netwrperc")
        slotindex_waers = Me.ic.IndexByName("waers")
        slotindex_materialnumber = Me.ic.IndexByName("materialnumber")
    End Sub
    Public Property matnr() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matnetwr.slotindex_matnr) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matnetwr.slotindex_matnr)
        End Get
    End Property
    Public Property arktx() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matnetwr.slotindex_arktx) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matnetwr.slotindex_arktx)
        End Get
    End Property
    ''' <summary>
    ''' netwr is the only Decimal here and goes through DecimalByIndex. netwrperc below is read and
    ''' written as a String, so this class does no numeric conversion between the two.
    ''' </summary>
    Public Property netwr() As Decimal
        Set(value As Decimal)
            Me.ic.DecimalByIndex(S10_matnetwr.slotindex_netwr) = value
        End Set
        Get
            Return Me.ic.DecimalByIndex(S10_matnetwr.slotindex_netwr)
        End Get
    End Property
    Public Property netwrperc() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matnetwr.slotindex_netwrperc) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matnetwr.slotindex_netwrperc)
        End Get
    End Property
    Public Property waers() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matnetwr.slotindex_waers) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matnetwr.slotindex_waers)
        End Get
    End Property
    Public Property materialnumber() As String
        Set(value As String)
            Me.ic.StringByIndex(S10_matnetwr.slotindex_materialnumber) = value
        End Set
        Get
            Return Me.ic.StringByIndex(S10_matnetwr.slotindex_materialnumber)
        End Get
    End Property
    ''' <summary>
    ''' Builds a new wrapper on every call, handed this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_matnetwr
        Slot = New S10_Slots_matnetwr(Me.ic)
    End Function
End Class
''' <summary>
''' Returns the same six positions as Slot values, reading the indexes from S10_matnetwr on each
''' access.
''' </summary>
Public Class S10_Slots_matnetwr
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property arktx As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_arktx)
        End Get
    End Property
    Public ReadOnly Property netwr As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_netwr)
        End Get
    End Property
    Public ReadOnly Property netwrperc As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_netwrperc)
        End Get
    End Property
    Public ReadOnly Property waers As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_waers)
        End Get
    End Property
    Public ReadOnly Property materialnumber As NormeLor.Slot
        Get
            Return Me.ic.SlotByIndex(S10_matnetwr.slotindex_materialnumber)
        End Get
    End Property
End Class
