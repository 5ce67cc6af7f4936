''' <summary>
''' Gives typed access to the four slots of an object of the s10 class rs00: two DateTime values, a
''' string and an integer. Initialize_slotindex resolves each slot name to an index held in a Shared
''' field, and each property passes that index to the ic accessor for its type. Slot() wraps the
''' same ic in S10_Slots_rs00, which returns the slot objects by those same indices, so
''' Initialize_slotindex has to have run before either class is used.
''' </summary>
Public Class S10_rs00
    Inherits NormeLor.Any

    '********************************************************************************************************************************************************************************************************   
    Public Sub New()
        ' Sets the s10 class name on the base NormeLor.Any; the slot names resolved below belong
        ' to this class.
        MyBase.S10classname = "rs00"
    End Sub

    ' the following code in Initialize_slotindex must be placed (manually) in the initialize procedure of the s10 class
    Public Sub Initialize_slotindex()
        ' Each string passed to IndexByName must be the exact slot name; the property names below
        ' play no part in the lookup, so renaming a property leaves its slot unchanged.
        slotindex_operations_from = ic.IndexByName("operations_from")
        slotindex_operations_to = ic.IndexByName("operations_to")
        slotindex_arbidlist = ic.IndexByName("arbidlist")
        slotindex_rc = ic.IndexByName("rc")
    End Sub

    ''' <summary>
    ''' Shared, so one index set serves every instance and each call of Initialize_slotindex
    ''' overwrites it; until then every field is 0 and all properties would address index 0.
    ''' </summary>
    Friend Shared slotindex_operations_from As Integer
    Friend Shared slotindex_operations_to As Integer
    Friend Shared slotindex_arbidlist As Integer
    Friend Shared slotindex_rc As Integer

    '********************************************************************************************************************************************************************************************************   
    Public Property operations_from() As DateTime
        Get
            Return ic.DateByIndex(slotindex_operations_from)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_operations_from) = value
        End Set
    End Property

    Public Property operations_to() As DateTime
        Get
            Return ic.DateByIndex(slotindex_operations_to)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_operations_to) = value
        End Set
    End Property

    Public Property arbidlist() As String
        Get
            Return ic.StringByIndex(slotindex_arbidlist)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_arbidlist) = value
        End Set
    End Property

    Public Property rc() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_rc)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_rc) = value
        End Set
    End Property

    '********************************************************************************************************************************************************************************************************   
    Public Function Slot() As S10_Slots_rs00
        ' Each call makes a new wrapper over the same ic, so both see the same slot contents.
        Return New S10_Slots_rs00(ic)
    End Function
End Class

Public Class S10_Slots_rs00
    Public ic As NormeLor.SmaragdObject

    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property operations_from() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs00.slotindex_operations_from)
        End Get
    End Property

    Public ReadOnly Property operations_to() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs00.slotindex_operations_to)
        End Get
    End Property

    Public ReadOnly Property arbidlist() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs00.slotindex_arbidlist)
        End Get
    End Property

    Public ReadOnly Property rc() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs00.slotindex_rc)
        End Get
    End Property


End Class
