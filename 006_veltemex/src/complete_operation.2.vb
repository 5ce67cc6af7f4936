' Wraps an object whose class name is set to "complete_operation", mixing value slots (strings, a
' Boolean and integers) with Folder slots and one object slot typed as veltemex.sapdialog.
' Initialize_slotindex turns the twenty-three slot names into positions once and stores them in
' Shared fields. Each property then passes its position to the accessor that matches its type, and
' S10_Slots_complete_operation reads the same fields to return the raw Slot objects.
' Initialize_slotindex therefore has to be called before any property of either class, since until
' then every position is 0. Folder properties expose only a getter, while value and object
' properties can also be set.
Option Explicit On

Imports NormeLor

Public Class S10_complete_operation
    Inherits NormeLor.Any
#Region "constructors"
    Public Sub New()
        MyBase.S10classname = "complete_operation"
    End Sub
#End Region
#Region "slot access"
    ''' <summary>
    ''' One Shared position per slot, used by this class and by S10_Slots_complete_operation through
    ''' Friend access. slotindex_kunnr here is a separate field from the one with the same name in
    ''' S10_consignment.
    ''' </summary>
    Shared Friend slotindex_aufnr As Integer
    Shared Friend slotindex_vornr As Integer
    Shared Friend slotindex_ltxa1 As Integer
    Shared Friend slotindex_kunnr As Integer
    Shared Friend slotindex_kunn2 As Integer
    Shared Friend slotindex_aufnr_out As Integer
    Shared Friend slotindex_kunnr_out As Integer
    Shared Friend slotindex_vkorg As Integer
    Shared Friend slotindex_vtweg As Integer
    Shared Friend slotindex_spart As Integer
    Shared Friend slotindex_complete_no_rapport As Integer
    Shared Friend slotindex_rapport_count As Integer
    Shared Friend slotindex_allmard As Integer
    Shared Friend slotindex_allmsku As Integer
    Shared Friend slotindex_kvs As Integer
    Shared Friend slotindex_components As Integer
    Shared Friend slotindex_component_count As Integer
    Shared Friend slotindex_alloperations As Integer
    Shared Friend slotindex_rfc_input As Integer
    Shared Friend slotindex_rfc_output As Integer
    Shared Friend slotindex_rfcmessages As Integer
    Shared Friend slotindex_mysapdialog As Integer
    Shared Friend slotindex_changelevel As Integer
    ''' <summary>
    ''' Resolves all twenty-three names in one pass. The order of the lines does not matter because
    ''' each assignment is independent, but each string must equal its slot name exactly.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_vornr = ic.IndexByName("vornr")
        slotindex_ltxa1 = ic.IndexByName("ltxa1")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_kunn2 = ic.IndexByName("kunn2")
        slotindex_aufnr_out = ic.IndexByName("aufnr_out")
        slotindex_kunnr_out = ic.IndexByName("kunnr_out")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_complete_no_rapport = ic.IndexByName("complete_no_rapport")
        slotindex_rapport_count = ic.IndexByName("rapport_count")
        slotindex_allmard = ic.IndexByName("allmard")
        slotindex_allmsku = ic.IndexByName("allmsku")
        slotindex_kvs = ic.IndexByName("kvs")
        slotindex_components = ic.IndexByName("components")
        slotindex_component_count = ic.IndexByName("component_count")
        slotindex_alloperations = ic.IndexByName("alloperations")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")
        slotindex_changelevel = ic.IndexByName("changelevel")
    End Sub
    ''' <summary>
    ''' String properties pass values straight through StringByIndex in both directions.
    ''' </summary>
    Public Property aufnr() As String
        Get
            Return ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_aufnr) = value
        End Set
    End Property
    Public Property vornr() As String
        Get
            Return ic.StringByIndex(slotindex_vornr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vornr) = value
        End Set
    End Property
    Public Property ltxa1() As String
        Get
            Return ic.StringByIndex(slotindex_ltxa1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ltxa1) = value
        End Set
    End Property
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property kunn2() As String
        Get
            Return ic.StringByIndex(slotindex_kunn2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunn2) = value
        End Set
    End Property
    ''' <summary>
    ''' aufnr_out and kunnr_out are slots of their own with their own indices. Writing aufnr or
    ''' kunnr through this class does not change them, and the reverse is also true.
    ''' </summary>
    Public Property aufnr_out() As String
        Get
            Return ic.StringByIndex(slotindex_aufnr_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_aufnr_out) = value
        End Set
    End Property
    Public Property kunnr_out() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_out)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_out) = value
        End Set
    End Property
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    ''' <summary>
    ''' complete_no_rapport is the only Boolean slot and uses BooleanByIndex. rapport_count,
    ''' component_count and changelevel use IntegerByIndex.
    ''' </summary>
    Public Property complete_no_rapport() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_complete_no_rapport)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_complete_no_rapport) = value
        End Set
    End Property
    ''' <summary>
    ''' rapport_count is stored on its own, and nothing in this class recomputes it from other
    ''' slots.
    ''' </summary>
    Public Property rapport_count() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_rapport_count)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_rapport_count) = value
        End Set
    End Property
    ''' <summary>
    ''' Folder slots have no setter, so callers get the Folder held at this index and cannot put a
    ''' different one in its place through this class. Each access calls FolderByIndex again.
    ''' allmsku, kvs, components, alloperations, rfc_input, rfc_output and rfcmessages follow the
    ''' same pattern.
    ''' </summary>
    Public ReadOnly Property allmard() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allmard)
        End Get
    End Property
    Public ReadOnly Property allmsku() As Folder
        Get
            Return ic.FolderByIndex(slotindex_allmsku)
        End Get
    End Property
    Public ReadOnly Property kvs() As Folder
        Get
            Return ic.FolderByIndex(slotindex_kvs)
        End Get
    End Property
    Public ReadOnly Property components() As Folder
        Get
            Return ic.FolderByIndex(slotindex_components)
        End Get
    End Property
    ''' <summary>
    ''' component_count sits next to components but is a separate Integer slot. This class does not
    ''' keep it in step with the contents of the components folder, so any agreement between the two
    ''' is up to the code that writes them.
    ''' </summary>
    Public Property component_count() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_component_count)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_component_count) = value
        End Set
    End Property
    Public ReadOnly Property alloperations() As Folder
        Get
            Return ic.FolderByIndex(slotindex_alloperations)
        End Get
    End Property
    Public ReadOnly Property rfc_input() As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output() As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages() As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' The getter assigns the result of ObjectByIndex to the property name instead of using Return.
    ''' In VB, that value is returned when the getter ends and is converted to veltemex.sapdialog on
    ''' the way out. The setter stores the given object at the same index.
    ''' </summary>
    Public Property mysapdialog() As Global.veltemex.sapdialog
        Get
            mysapdialog = ic.ObjectByIndex(slotindex_mysapdialog)
        End Get
        Set(value As Global.veltemex.sapdialog)
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property
    ''' <summary>
    ''' changelevel is a plain Integer slot. This class never increments it, so any counting is done
    ''' by the callers that set it.
    ''' </summary>
    Public Property changelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_changelevel) = value
        End Set
    End Property
#End Region
#Region "slot access via Slot() object"
    ''' <summary>
    ''' Builds a new S10_Slots_complete_operation on every call, passing MyBase.ic to it. Keeping
    ''' one returned wrapper avoids creating an object for each slot access.
    ''' </summary>
    Public Function Slot() As S10_Slots_complete_operation
        Return New S10_Slots_complete_operation(MyBase.ic)
    End Function
#End Region
End Class
''' <summary>
''' Returns the Slot object for each of the twenty-three slots, including the Folder and object
''' slots, using the Shared indices of S10_complete_operation. Unlike the main class, every property
''' here is read-only and returns a Slot whatever the slot's value type.
''' </summary>
Public Class S10_Slots_complete_operation
    ''' <summary>
    ''' Lookup container for numeric slot-access (get only index-nr)
    ''' </summary>
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property aufnr() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_aufnr)
        End Get
    End Property
    Public ReadOnly Property vornr() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_vornr)
        End Get
    End Property
    Public ReadOnly Property ltxa1() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_ltxa1)
        End Get
    End Property
    Public ReadOnly Property kunnr() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property kunn2() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_kunn2)
        End Get
    End Property
    Public ReadOnly Property aufnr_out() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_aufnr_out)
        End Get
    End Property
    Public ReadOnly Property kunnr_out() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_kunnr_out)
        End Get
    End Property
    Public ReadOnly Property vkorg() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property complete_no_rapport() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_complete_no_rapport)
        End Get
    End Property
    Public ReadOnly Property rapport_count() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_rapport_count)
        End Get
    End Property
    Public ReadOnly Property allmard() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_allmard)
        End Get
    End Property
    Public ReadOnly Property allmsku() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_allmsku)
        End Get
    End Property
    Public ReadOnly Property kvs() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_kvs)
        End Get
    End Property
    Public ReadOnly Property components() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_components)
        End Get
    End Property
    Public ReadOnly Property component_count() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_component_count)
        End Get
    End Property
    Public ReadOnly Property alloperations() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_alloperations)
        End Get
    End Property
    Public ReadOnly Property rfc_input() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' mysapdialog comes back here as a Slot rather than as veltemex.sapdialog, so no type
    ''' conversion happens on this path.
    ''' </summary>
    Public ReadOnly Property mysapdialog() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_mysapdialog)
        End Get
    End Property
    ''' <summary>
    ''' Last of the slots. Any slot added to S10_complete_operation needs a matching property here
    ''' that uses the same Shared index field.
    ''' </summary>
    Public ReadOnly Property changelevel() As Slot
        Get
            Return ic.SlotByIndex(S10_complete_operation.slotindex_changelevel)
        End Get
    End Property
End Class
