' Typed wrapper for objects of class "addonreportsales2" with nine named slots: three strings,
' then six decimals named ums0 to ums4 and sum. Initialize_slotindex resolves each name to a
' position once and stores it in a shared field. It must run before any property is read or set,
' on this class or on S10_Slots_addonreportsales2. Properties move values through ic at those
' positions, using StringByIndex for the strings and DecimalByIndex for the amounts. Slot()
' returns the companion wrapper over the same ic, which gives the Slot objects rather than their
' values.
Imports NormeLor

Public Class S10_addonreportsales2
    Inherits NormeLor.Any
    Public Sub New()
        ' The constructor sets only the class name; the slot positions are resolved later in
        ' Initialize_slotindex, not here.
        MyBase.S10classname = "addonreportsales2"
    End Sub
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_name As Integer
    Friend Shared slotindex_waers As Integer
    ''' <summary>
    ''' ums0 through ums4 are five separate slots, each with its own looked-up position; nothing in
    ''' the code ties them together by index arithmetic.
    ''' </summary>
    Friend Shared slotindex_ums0 As Integer
    Friend Shared slotindex_ums1 As Integer
    Friend Shared slotindex_ums2 As Integer
    Friend Shared slotindex_ums3 As Integer
    Friend Shared slotindex_ums4 As Integer
    ''' <summary>
    ''' sum is a slot of its own, and nothing in this class computes it from ums0 to ums4.
    ''' </summary>
    Friend Shared slotindex_sum As Integer
    ''' <summary>
    ''' The name string is the only link between a property and its slot, so renaming one side
    ''' without the other points the property at whatever position the lookup returns.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_name = ic.IndexByName("name")
        slotindex_waers = ic.IndexByName("waers")
        slotindex_ums0 = ic.IndexByName("ums0")
        slotindex_ums1 = ic.IndexByName("ums1")
        slotindex_ums2 = ic.IndexByName("ums2")
        slotindex_ums3 = ic.IndexByName("ums3")
        slotindex_ums4 = ic.IndexByName("ums4")
        slotindex_sum = ic.IndexByName("sum")
    End Sub
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property name() As String
        Get
            Return ic.StringByIndex(slotindex_name)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name) = value
        End Set
    End Property
    Public Property waers() As String
        Get
            Return ic.StringByIndex(slotindex_waers)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waers) = value
        End Set
    End Property
    ''' <summary>
    ''' The amount properties go through DecimalByIndex, so they pass Decimal values with no
    ''' rounding or conversion in this class.
    ''' </summary>
    Public Property ums0() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ums0)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ums0) = value
        End Set
    End Property
    Public Property ums1() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ums1)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ums1) = value
        End Set
    End Property
    Public Property ums2() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ums2)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ums2) = value
        End Set
    End Property
    Public Property ums3() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ums3)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ums3) = value
        End Set
    End Property
    Public Property ums4() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_ums4)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_ums4) = value
        End Set
    End Property
    ''' <summary>
    ''' Writing sum leaves ums0 to ums4 untouched, and writing those leaves sum unchanged. If a
    ''' caller wants sum to hold the total, for example 10+20+0+5+5 = 40, it has to set sum to 40
    ''' itself.
    ''' </summary>
    Public Property sum() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_sum)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_sum) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call returns a new wrapper over the same ic, holding only that reference.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonreportsales2
        Return New S10_Slots_addonreportsales2(ic)
    End Function
End Class

''' <summary>
''' Exposes the nine slots as NormeLor.Slot objects by reading the positions cached in the Friend
''' Shared fields of S10_addonreportsales2.
''' </summary>
Public Class S10_Slots_addonreportsales2
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property name() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_name)
        End Get
    End Property
    Public ReadOnly Property waers() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_waers)
        End Get
    End Property
    Public ReadOnly Property ums0() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_ums0)
        End Get
    End Property
    Public ReadOnly Property ums1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_ums1)
        End Get
    End Property
    Public ReadOnly Property ums2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_ums2)
        End Get
    End Property
    Public ReadOnly Property ums3() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_ums3)
        End Get
    End Property
    Public ReadOnly Property ums4() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_ums4)
        End Get
    End Property
    ''' <summary>
    ''' Like the other properties, this returns the slot object for sum rather than its Decimal
    ''' value, so no DecimalByIndex conversion happens here.
    ''' </summary>
    Public ReadOnly Property sum() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_addonreportsales2.slotindex_sum)
        End Get
    End Property
End Class
