' Gives typed access to named slots of NormeLor objects, one wrapper class per object kind plus a
' companion class per kind that returns the raw NormeLor.Slot instead of the value. Each wrapper
' sets S10classname in its constructor and resolves its slot names to integer positions with
' ic.IndexByName in Initialize_slotindex, storing them in Shared fields. Every later property or
' slot access reads or writes by that cached position. Initialize_slotindex must run before any
' property or companion-class access: until then every index field holds Integer's default 0, so
' all properties of the class would address the same position.
Imports NormeLor

''' <summary>
''' Companion class that hands out the NormeLor.Slot objects for the remoteservice kind rather than
''' their values. Every property reads its position from a Friend Shared index field of
''' S10_remoteservice, so those indices must already be resolved. A new slot needs a matching
''' slotindex_ field there, and then a property here in the same form.
''' </summary>
Public Class S10_Slots_remoteservice

    ''' <summary>
    ''' Public and writable, so assigning another object here redirects every later lookup made
    ''' through this instance, including lookups on slot objects fetched after the change.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores the given object as it is, with no check. Passing Nothing is accepted here, and the
    ''' failure only shows up on the first property access.
    ''' </summary>
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' SlotByIndex is called afresh on every read. Nothing is cached in this class, so repeated
    ''' reads of para each perform a lookup by the shared index.
    ''' </summary>
    Public ReadOnly Property para As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_para)
        End Get
    End Property

    Public ReadOnly Property t01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t01)
        End Get
    End Property

    ''' <summary>
    ''' The t02 family (t02, t02search, t02addops, t02del, t02upd, t02new and, further down,
    ''' t02temp) each has its own index field. Nothing in this class links them, so changing one of
    ''' them never touches the others.
    ''' </summary>
    Public ReadOnly Property t02 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02)
        End Get
    End Property

    Public ReadOnly Property t02search As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02search)
        End Get
    End Property

    Public ReadOnly Property t02addops As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02addops)
        End Get
    End Property

    Public ReadOnly Property t02del As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02del)
        End Get
    End Property

    Public ReadOnly Property t02upd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02upd)
        End Get
    End Property

    Public ReadOnly Property t02new As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02new)
        End Get
    End Property

    ''' <summary>
    ''' Names such as t03, t05, t06 and t07 are used exactly as the slot names resolved for
    ''' S10_remoteservice. Renaming a property here does not rename the slot itself.
    ''' </summary>
    Public ReadOnly Property t03 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t03)
        End Get
    End Property

    Public ReadOnly Property userpara As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_userpara)
        End Get
    End Property

    Public ReadOnly Property t05 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t05)
        End Get
    End Property

    Public ReadOnly Property myoperation As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_myoperation)
        End Get
    End Property

    Public ReadOnly Property t06 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t06)
        End Get
    End Property

    Public ReadOnly Property t07 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t07)
        End Get
    End Property

    Public ReadOnly Property t07auart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t07auart)
        End Get
    End Property

    ''' <summary>
    ''' t09, t09del, t09upd and t09new follow the same per-slot pattern as the t02 family, each
    ''' backed by its own shared index.
    ''' </summary>
    Public ReadOnly Property t09 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t09)
        End Get
    End Property

    Public ReadOnly Property t09del As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t09del)
        End Get
    End Property

    Public ReadOnly Property t09upd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t09upd)
        End Get
    End Property

    Public ReadOnly Property t09new As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t09new)
        End Get
    End Property

    Public ReadOnly Property t10 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t10)
        End Get
    End Property

    Public ReadOnly Property t12 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t12)
        End Get
    End Property

    Public ReadOnly Property mysearch As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_mysearch)
        End Get
    End Property

    Public ReadOnly Property myworkplace As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_myworkplace)
        End Get
    End Property

    Public ReadOnly Property myaufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_myaufnr)
        End Get
    End Property

    Public ReadOnly Property myvornr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_myvornr)
        End Get
    End Property

    ''' <summary>
    ''' operationsdb and operations are separate slots with separate indices. No code in this class
    ''' copies or syncs values between a db slot and its list counterpart.
    ''' </summary>
    Public ReadOnly Property operationsdb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_operationsdb)
        End Get
    End Property

    Public ReadOnly Property operations As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_operations)
        End Get
    End Property

    Public ReadOnly Property opsinterval As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_opsinterval)
        End Get
    End Property

    ''' <summary>
    ''' The sort, status and dropdown slots for operations return plain Slot objects too. Any
    ''' meaning of their contents is left to the caller.
    ''' </summary>
    Public ReadOnly Property operations_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_operations_sort)
        End Get
    End Property

    Public ReadOnly Property operations_status As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_operations_status)
        End Get
    End Property

    Public ReadOnly Property dropdown_operations_status As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_operations_status)
        End Get
    End Property

    Public ReadOnly Property selected_operation_aplzl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_selected_operation_aplzl)
        End Get
    End Property

    Public ReadOnly Property selected_operation_number As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_selected_operation_number)
        End Get
    End Property

    ''' <summary>
    ''' absences, absencesinp and absencessplit are three independent slots. This wrapper does not
    ''' derive one from another.
    ''' </summary>
    Public ReadOnly Property absences As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absences)
        End Get
    End Property

    Public ReadOnly Property absencesinp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absencesinp)
        End Get
    End Property

    Public ReadOnly Property absencessplit As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absencessplit)
        End Get
    End Property

    Public ReadOnly Property absinterval As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absinterval)
        End Get
    End Property

    Public ReadOnly Property absences_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absences_sort)
        End Get
    End Property

    Public ReadOnly Property absences_report_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_absences_report_html)
        End Get
    End Property

    Public ReadOnly Property dropdown_lstarabs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_lstarabs)
        End Get
    End Property

    Public ReadOnly Property all_lstar As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_all_lstar)
        End Get
    End Property

    Public ReadOnly Property listinterval As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listinterval)
        End Get
    End Property

    ''' <summary>
    ''' listdate1 and listdate1ymd, like listdate2 and listdate2ymd, are distinct slots. No
    ''' conversion between the two forms happens here, so writing one through its Slot leaves the
    ''' other unchanged.
    ''' </summary>
    Public ReadOnly Property listdate1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate1)
        End Get
    End Property

    Public ReadOnly Property listdate2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate2)
        End Get
    End Property

    Public ReadOnly Property listdate1ymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate1ymd)
        End Get
    End Property

    Public ReadOnly Property listdate2ymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate2ymd)
        End Get
    End Property

    ''' <summary>
    ''' listdate_from and listdate_to are two more independent slots, kept apart from listdate1 and
    ''' listdate2 by their own index fields.
    ''' </summary>
    Public ReadOnly Property listdate_from As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate_from)
        End Get
    End Property

    Public ReadOnly Property listdate_to As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listdate_to)
        End Get
    End Property

    Public ReadOnly Property subtotals As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_subtotals)
        End Get
    End Property

    Public ReadOnly Property listpart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listpart)
        End Get
    End Property

    Public ReadOnly Property listpartex As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_listpartex)
        End Get
    End Property

    ''' <summary>
    ''' The confirmations, movements, reservations and requisitions groups all repeat the list, db,
    ''' sort and dropdown layout. Each of their properties is a single lookup by its own shared
    ''' index.
    ''' </summary>
    Public ReadOnly Property confirmations As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_confirmations)
        End Get
    End Property

    Public ReadOnly Property confirmationsdb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_confirmationsdb)
        End Get
    End Property

    Public ReadOnly Property confirmations_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_confirmations_sort)
        End Get
    End Property

    Public ReadOnly Property confirmations_learr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_confirmations_learr)
        End Get
    End Property

    Public ReadOnly Property dropdown_confirmations_learr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_confirmations_learr)
        End Get
    End Property

    Public ReadOnly Property movements As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements)
        End Get
    End Property

    Public ReadOnly Property movementsdb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movementsdb)
        End Get
    End Property

    Public ReadOnly Property movements_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements_sort)
        End Get
    End Property

    Public ReadOnly Property movements_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements_matnr)
        End Get
    End Property

    Public ReadOnly Property dropdown_movements_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_movements_matnr)
        End Get
    End Property

    Public ReadOnly Property movements_wempf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements_wempf)
        End Get
    End Property

    Public ReadOnly Property dropdown_movements_wempf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_movements_wempf)
        End Get
    End Property

    Public ReadOnly Property movements_bwart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements_bwart)
        End Get
    End Property

    Public ReadOnly Property dropdown_movements_bwart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_movements_bwart)
        End Get
    End Property

    Public ReadOnly Property movements_lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_movements_lgort)
        End Get
    End Property

    Public ReadOnly Property dropdown_movements_lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_movements_lgort)
        End Get
    End Property

    Public ReadOnly Property reservations As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_reservations)
        End Get
    End Property

    Public ReadOnly Property reservationsdb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_reservationsdb)
        End Get
    End Property

    Public ReadOnly Property reservations_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_reservations_sort)
        End Get
    End Property

    Public ReadOnly Property reservations_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_reservations_matnr)
        End Get
    End Property

    Public ReadOnly Property dropdown_reservations_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_reservations_matnr)
        End Get
    End Property

    Public ReadOnly Property requisitions As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_requisitions)
        End Get
    End Property

    Public ReadOnly Property requisitionsdb As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_requisitionsdb)
        End Get
    End Property

    Public ReadOnly Property requisitions_sort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_requisitions_sort)
        End Get
    End Property

    Public ReadOnly Property requisitions_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_requisitions_matnr)
        End Get
    End Property

    Public ReadOnly Property dropdown_requisitions_matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_dropdown_requisitions_matnr)
        End Get
    End Property

    Public ReadOnly Property requisitions_selstatus As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_requisitions_selstatus)
        End Get
    End Property

    Public ReadOnly Property changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_changelevel)
        End Get
    End Property

    Public ReadOnly Property myuser As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_myuser)
        End Get
    End Property

    ''' <summary>
    ''' t02temp and t09temp sit apart from the t02 and t09 groups above, but their lookups work the
    ''' same way.
    ''' </summary>
    Public ReadOnly Property t02temp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t02temp)
        End Get
    End Property

    Public ReadOnly Property t09temp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_t09temp)
        End Get
    End Property

    ''' <summary>
    ''' rfc_input/rfc_output and rfc_input2/rfc_output2 are four separate slots. Which pair a caller
    ''' uses is not decided in this class.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_rfc_input)
        End Get
    End Property

    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_rfc_output)
        End Get
    End Property

    Public ReadOnly Property rfc_input2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_rfc_input2)
        End Get
    End Property

    Public ReadOnly Property rfc_output2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_rfc_output2)
        End Get
    End Property

    ''' <summary>
    ''' rfcmessages is the last slot exposed for remoteservice. Like every other property here it
    ''' returns the Slot itself, not its contents.
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_remoteservice.slotindex_rfcmessages)
        End Get
    End Property

End Class

''' <summary>
''' Typed wrapper for objects of kind report, with two string slots and one folder slot. The ic used
''' throughout and S10classname are inherited from NormeLor.Any.
''' </summary>
Public Class S10_report
    Inherits NormeLor.Any

    ''' <summary>
    ''' Shared across all report instances. A call to Initialize_slotindex on any one instance sets
    ''' these for every instance, from that instance's name layout. If two objects resolved a name
    ''' to different positions, the last call would win.
    ''' </summary>
    Friend Shared slotindex_id As Integer
    Friend Shared slotindex_text As Integer
    Friend Shared slotindex_cache As Integer

    ''' <summary>
    ''' The kind name is this class's name with the S10_ prefix removed. Keep the two in step if
    ''' either changes.
    ''' </summary>
    Public Sub New()
        Me.S10classname = "report"
    End Sub


    ''' <summary>
    ''' Must run before id, text, cache or Slot() are used. Calling it more than once just
    ''' recomputes the same three indices from the current ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_id = ic.IndexByName("id")
        slotindex_text = ic.IndexByName("text")
        slotindex_cache = ic.IndexByName("cache")
    End Sub

    ''' <summary>
    ''' Reads and writes go straight to the underlying object at the cached index. Nothing is kept
    ''' in this wrapper, so another holder of the same object sees the change at once.
    ''' </summary>
    Public Property id As String
        Get
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property

    Public Property text As String
        Get
            Return ic.StringByIndex(slotindex_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_text) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only: the folder in the slot can be read but not replaced through this property.
    ''' </summary>
    Public ReadOnly Property cache As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_cache)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new companion object on every call, sharing this wrapper's ic. The result holds its
    ''' own copy of the reference, so reassigning ic later does not affect it.
    ''' </summary>
    Public Function Slot() As S10_Slots_report
        Return New S10_Slots_report(ic)
    End Function

End Class

''' <summary>
''' Slot-level view of a report, using the indices resolved by S10_report.Initialize_slotindex.
''' </summary>
Public Class S10_Slots_report

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot object for id, not its string. Use this when the slot itself is needed
    ''' rather than its value.
    ''' </summary>
    Public ReadOnly Property id As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_report.slotindex_id)
        End Get
    End Property

    Public ReadOnly Property text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_report.slotindex_text)
        End Get
    End Property

    Public ReadOnly Property cache As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_report.slotindex_cache)
        End Get
    End Property

End Class


''' <summary>
''' Typed wrapper for objects of kind rfcmsg, holding three string slots: id, rc and msg.
''' </summary>
Public Class S10_rfcmsg
    Inherits NormeLor.Any

    ''' <summary>
    ''' These Shared indices belong to S10_rfcmsg alone. slotindex_id here is a separate field from
    ''' slotindex_id in S10_report, even though both resolve the name id.
    ''' </summary>
    Friend Shared slotindex_id As Integer
    Friend Shared slotindex_rc As Integer
    Friend Shared slotindex_msg As Integer

    Public Sub New()
        Me.S10classname = "rfcmsg"
    End Sub


    ''' <summary>
    ''' Same order rule as the other wrappers: the three indices must be resolved before any
    ''' property or Slot() call on any rfcmsg instance.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_id = ic.IndexByName("id")
        slotindex_rc = ic.IndexByName("rc")
        slotindex_msg = ic.IndexByName("msg")
    End Sub

    Public Property id As String
        Get
            Return ic.StringByIndex(slotindex_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_id) = value
        End Set
    End Property

    ''' <summary>
    ''' rc is held and exposed as a String, so comparing it to a number needs an explicit conversion
    ''' by the caller.
    ''' </summary>
    Public Property rc As String
        Get
            Return ic.StringByIndex(slotindex_rc)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rc) = value
        End Set
    End Property

    ''' <summary>
    ''' msg is passed through unchanged in both directions. This wrapper does no trimming or length
    ''' check.
    ''' </summary>
    Public Property msg As String
        Get
            Return ic.StringByIndex(slotindex_msg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_msg) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh companion on each call, bound to this instance's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_rfcmsg
        Return New S10_Slots_rfcmsg(ic)
    End Function

End Class

''' <summary>
''' Companion for rfcmsg. Each property turns one of S10_rfcmsg's shared indices into a Slot.
''' </summary>
Public Class S10_Slots_rfcmsg

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property id As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfcmsg.slotindex_id)
        End Get
    End Property

    Public ReadOnly Property rc As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfcmsg.slotindex_rc)
        End Get
    End Property

    Public ReadOnly Property msg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfcmsg.slotindex_msg)
        End Get
    End Property

End Class

''' <summary>
''' Wrapper for kind rfc_bapisdorder_getdetailedlist. It mixes one typed object slot, one string
''' slot and four folder slots.
''' </summary>
Public Class S10_rfc_bapisdorder_getdetailedlist
    Inherits NormeLor.Any

    ''' <summary>
    ''' Six shared indices, all filled by Initialize_slotindex below. Until that runs, every one of
    ''' them is 0.
    ''' </summary>
    Friend Shared slotindex_i_bapi_view As Integer
    Friend Shared slotindex_i_memory_read As Integer
    Friend Shared slotindex_order_business_out As Integer
    Friend Shared slotindex_order_headers_out As Integer
    Friend Shared slotindex_order_partners_out As Integer
    Friend Shared slotindex_sales_documents As Integer

    Public Sub New()
        Me.S10classname = "rfc_bapisdorder_getdetailedlist"
    End Sub


    ''' <summary>
    ''' Each line writes a different field, so their order among themselves does not matter. The
    ''' whole method must still run before first use.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_i_bapi_view = ic.IndexByName("i_bapi_view")
        slotindex_i_memory_read = ic.IndexByName("i_memory_read")
        slotindex_order_business_out = ic.IndexByName("order_business_out")
        slotindex_order_headers_out = ic.IndexByName("order_headers_out")
        slotindex_order_partners_out = ic.IndexByName("order_partners_out")
        slotindex_sales_documents = ic.IndexByName("sales_documents")
    End Sub

    ''' <summary>
    ''' CType converts whatever ObjectByIndex yields to order_view. A stored object of another
    ''' incompatible type makes the read throw InvalidCastException, while a Nothing result comes
    ''' back as Nothing.
    ''' </summary>
    Public Property i_bapi_view As order_view
        Get
            Return CType(ic.ObjectByIndex(slotindex_i_bapi_view), order_view)
        End Get
        Set(value As order_view)
            ' The setter only accepts an order_view, by its declared parameter type. The object is
            ' stored by reference at the cached index.
            ic.ObjectByIndex(slotindex_i_bapi_view) = value
        End Set
    End Property

    Public Property i_memory_read As String
        Get
            Return ic.StringByIndex(slotindex_i_memory_read)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_i_memory_read) = value
        End Set
    End Property

    ''' <summary>
    ''' The four output folders are read-only here. Callers get at each folder but cannot swap it
    ''' for another one through this wrapper.
    ''' </summary>
    Public ReadOnly Property order_business_out As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_order_business_out)
        End Get
    End Property

    Public ReadOnly Property order_headers_out As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_order_headers_out)
        End Get
    End Property

    Public ReadOnly Property order_partners_out As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_order_partners_out)
        End Get
    End Property

    Public ReadOnly Property sales_documents As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_sales_documents)
        End Get
    End Property

    ''' <summary>
    ''' A new companion is built per call. Keep the result if it is needed repeatedly.
    ''' </summary>
    Public Function Slot() As S10_Slots_rfc_bapisdorder_getdetailedlist
        Return New S10_Slots_rfc_bapisdorder_getdetailedlist(ic)
    End Function

End Class

''' <summary>
''' Companion for rfc_bapisdorder_getdetailedlist. It depends on that class's shared indices having
''' been resolved.
''' </summary>
Public Class S10_Slots_rfc_bapisdorder_getdetailedlist

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot for i_bapi_view, not the order_view value, so no cast happens on this path.
    ''' </summary>
    Public ReadOnly Property i_bapi_view As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_i_bapi_view)
        End Get
    End Property

    Public ReadOnly Property i_memory_read As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_i_memory_read)
        End Get
    End Property

    Public ReadOnly Property order_business_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_order_business_out)
        End Get
    End Property

    Public ReadOnly Property order_headers_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_order_headers_out)
        End Get
    End Property

    Public ReadOnly Property order_partners_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_order_partners_out)
        End Get
    End Property

    Public ReadOnly Property sales_documents As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapisdorder_getdetailedlist.slotindex_sales_documents)
        End Get
    End Property

End Class

''' <summary>
''' Wrapper for kind rfc_bapi_customer_getcontactlist, with one integer slot, one typed object slot
''' and two folder slots.
''' </summary>
Public Class S10_rfc_bapi_customer_getcontactlist
    Inherits NormeLor.Any

    Friend Shared slotindex_maxrows As Integer
    Friend Shared slotindex_return As Integer
    Friend Shared slotindex_contactaddressdata As Integer
    Friend Shared slotindex_customerrange As Integer

    Public Sub New()
        Me.S10classname = "rfc_bapi_customer_getcontactlist"
    End Sub


    ''' <summary>
    ''' Fills all four indices, including slotindex_return. That field is separate from the
    ''' slotindex_return fields of the other wrapper classes.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_maxrows = ic.IndexByName("maxrows")
        slotindex_return = ic.IndexByName("return")
        slotindex_contactaddressdata = ic.IndexByName("contactaddressdata")
        slotindex_customerrange = ic.IndexByName("customerrange")
    End Sub

    ''' <summary>
    ''' This is the only integer slot shown in these wrappers; it goes through IntegerByIndex rather
    ''' than StringByIndex.
    ''' </summary>
    Public Property maxrows As Integer
        Get
            Return ic.IntegerByIndex(slotindex_maxrows)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_maxrows) = value
        End Set
    End Property

    ''' <summary>
    ''' Brackets are needed because Return is a reserved word in Visual Basic. The value is cast to
    ''' bapireturn1 and fails with InvalidCastException if it holds an incompatible type.
    ''' </summary>
    Public Property [return] As bapireturn1
        Get
            Return CType(ic.ObjectByIndex(slotindex_return), bapireturn1)
        End Get
        Set(value As bapireturn1)
            ic.ObjectByIndex(slotindex_return) = value
        End Set
    End Property

    ''' <summary>
    ''' contactaddressdata and customerrange are both read-only folder slots.
    ''' </summary>
    Public ReadOnly Property contactaddressdata As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_contactaddressdata)
        End Get
    End Property

    Public ReadOnly Property customerrange As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_customerrange)
        End Get
    End Property

    Public Function Slot() As S10_Slots_rfc_bapi_customer_getcontactlist
        Return New S10_Slots_rfc_bapi_customer_getcontactlist(ic)
    End Function

End Class

''' <summary>
''' Companion for the contact-list wrapper, exposing its four slots as Slot objects.
''' </summary>
Public Class S10_Slots_rfc_bapi_customer_getcontactlist

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property maxrows As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_customer_getcontactlist.slotindex_maxrows)
        End Get
    End Property

    ''' <summary>
    ''' Escaped with brackets for the same reason as the value property: return is a keyword.
    ''' </summary>
    Public ReadOnly Property [return] As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_customer_getcontactlist.slotindex_return)
        End Get
    End Property

    Public ReadOnly Property contactaddressdata As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_customer_getcontactlist.slotindex_contactaddressdata)
        End Get
    End Property

    Public ReadOnly Property customerrange As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_customer_getcontactlist.slotindex_customerrange)
        End Get
    End Property

End Class

''' <summary>
''' Wrapper for kind rfc_bapi_cust_sareas_materials_get. It has seven string slots, one typed return
''' slot and two folder slots, making it the largest wrapper shown.
''' </summary>
Public Class S10_rfc_bapi_cust_sareas_materials_get
    Inherits NormeLor.Any

    Friend Shared slotindex_customerno As Integer
    Friend Shared slotindex_material_group As Integer
    Friend Shared slotindex_specific_distr_channel As Integer
    Friend Shared slotindex_specific_salesorganisation As Integer
    Friend Shared slotindex_textlanguage As Integer
    Friend Shared slotindex_textstring As Integer
    Friend Shared slotindex_notallowed As Integer
    Friend Shared slotindex_return As Integer
    Friend Shared slotindex_materials As Integer
    Friend Shared slotindex_messagetable As Integer

    Public Sub New()
        Me.S10classname = "rfc_bapi_cust_sareas_materials_get"
    End Sub


    ''' <summary>
    ''' Ten independent IndexByName calls, one per slot name. Adding a slot means adding a field, a
    ''' line here and a property; leaving out the line here leaves that index at 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_customerno = ic.IndexByName("customerno")
        slotindex_material_group = ic.IndexByName("material_group")
        slotindex_specific_distr_channel = ic.IndexByName("specific_distr_channel")
        slotindex_specific_salesorganisation = ic.IndexByName("specific_salesorganisation")
        slotindex_textlanguage = ic.IndexByName("textlanguage")
        slotindex_textstring = ic.IndexByName("textstring")
        slotindex_notallowed = ic.IndexByName("notallowed")
        slotindex_return = ic.IndexByName("return")
        slotindex_materials = ic.IndexByName("materials")
        slotindex_messagetable = ic.IndexByName("messagetable")
    End Sub

    ''' <summary>
    ''' Every string input slot here works the same way: a get or set directly on the underlying
    ''' object at its cached index, with no validation.
    ''' </summary>
    Public Property customerno As String
        Get
            Return ic.StringByIndex(slotindex_customerno)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customerno) = value
        End Set
    End Property

    Public Property material_group As String
        Get
            Return ic.StringByIndex(slotindex_material_group)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material_group) = value
        End Set
    End Property

    Public Property specific_distr_channel As String
        Get
            Return ic.StringByIndex(slotindex_specific_distr_channel)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_specific_distr_channel) = value
        End Set
    End Property

    Public Property specific_salesorganisation As String
        Get
            Return ic.StringByIndex(slotindex_specific_salesorganisation)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_specific_salesorganisation) = value
        End Set
    End Property

    Public Property textlanguage As String
        Get
            Return ic.StringByIndex(slotindex_textlanguage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_textlanguage) = value
        End Set
    End Property

    Public Property textstring As String
        Get
            Return ic.StringByIndex(slotindex_textstring)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_textstring) = value
        End Set
    End Property

    Public Property notallowed As String
        Get
            Return ic.StringByIndex(slotindex_notallowed)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notallowed) = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as bapireturn, unlike the contact-list wrapper's bapireturn1. Mixing the two up makes
    ''' the CType in the getter throw.
    ''' </summary>
    Public Property [return] As bapireturn
        Get
            Return CType(ic.ObjectByIndex(slotindex_return), bapireturn)
        End Get
        Set(value As bapireturn)
            ic.ObjectByIndex(slotindex_return) = value
        End Set
    End Property

    ''' <summary>
    ''' materials and messagetable are read-only folders, so only their contents can change, never
    ''' the folder held in the slot.
    ''' </summary>
    Public ReadOnly Property materials As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_materials)
        End Get
    End Property

    Public ReadOnly Property messagetable As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_messagetable)
        End Get
    End Property

    Public Function Slot() As S10_Slots_rfc_bapi_cust_sareas_materials_get
        Return New S10_Slots_rfc_bapi_cust_sareas_materials_get(ic)
    End Function

End Class

''' <summary>
''' Companion for the materials wrapper. All ten properties map one to one onto that class's shared
''' indices.
''' </summary>
Public Class S10_Slots_rfc_bapi_cust_sareas_materials_get

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property customerno As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_customerno)
        End Get
    End Property

    Public ReadOnly Property material_group As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_material_group)
        End Get
    End Property

    Public ReadOnly Property specific_distr_channel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_specific_distr_channel)
        End Get
    End Property

    Public ReadOnly Property specific_salesorganisation As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_specific_salesorganisation)
        End Get
    End Property

    Public ReadOnly Property textlanguage As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_textlanguage)
        End Get
    End Property

    Public ReadOnly Property textstring As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_textstring)
        End Get
    End Property

    Public ReadOnly Property notallowed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_notallowed)
        End Get
    End Property

    Public ReadOnly Property [return] As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_return)
        End Get
    End Property

    Public ReadOnly Property materials As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_materials)
        End Get
    End Property

    Public ReadOnly Property messagetable As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_cust_sareas_materials_get.slotindex_messagetable)
        End Get
    End Property

End Class

''' <summary>
''' Wrapper for kind rfc_bapi_salesorder_getstatus, with two string slots, one bapireturn object and
''' one folder.
''' </summary>
Public Class S10_rfc_bapi_salesorder_getstatus
    Inherits NormeLor.Any

    Friend Shared slotindex_salesdocument As Integer
    Friend Shared slotindex_return As Integer
    Friend Shared slotindex_statusinfo As Integer
    Friend Shared slotindex_diagram_lieferungen As Integer

    Public Sub New()
        Me.S10classname = "rfc_bapi_salesorder_getstatus"
    End Sub


    ''' <summary>
    ''' Resolves four names. Unlike in the other wrappers, the last one here, diagram_lieferungen,
    ''' is a writable string rather than a folder.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_salesdocument = ic.IndexByName("salesdocument")
        slotindex_return = ic.IndexByName("return")
        slotindex_statusinfo = ic.IndexByName("statusinfo")
        slotindex_diagram_lieferungen = ic.IndexByName("diagram_lieferungen")
    End Sub

    Public Property salesdocument As String
        Get
            Return ic.StringByIndex(slotindex_salesdocument)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesdocument) = value
        End Set
    End Property

    ''' <summary>
    ''' Same cast rule as the other return properties: any value that is not Nothing must be a
    ''' bapireturn, or the read throws.
    ''' </summary>
    Public Property [return] As bapireturn
        Get
            Return CType(ic.ObjectByIndex(slotindex_return), bapireturn)
        End Get
        Set(value As bapireturn)
            ic.ObjectByIndex(slotindex_return) = value
        End Set
    End Property

    ''' <summary>
    ''' statusinfo is read-only, while the salesdocument and diagram_lieferungen strings both have
    ''' setters.
    ''' </summary>
    Public ReadOnly Property statusinfo As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_statusinfo)
        End Get
    End Property

    Public Property diagram_lieferungen As String
        Get
            Return ic.StringByIndex(slotindex_diagram_lieferungen)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_diagram_lieferungen) = value
        End Set
    End Property

    Public Function Slot() As S10_Slots_rfc_bapi_salesorder_getstatus
        Return New S10_Slots_rfc_bapi_salesorder_getstatus(ic)
    End Function

End Class

''' <summary>
''' Companion for the sales-order status wrapper, one Slot property per shared index.
''' </summary>
Public Class S10_Slots_rfc_bapi_salesorder_getstatus

    Public ic As NormeLor.SmaragdObject
    Public Sub New( myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property salesdocument As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_salesorder_getstatus.slotindex_salesdocument)
        End Get
    End Property

    Public ReadOnly Property [return] As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_salesorder_getstatus.slotindex_return)
        End Get
    End Property

    Public ReadOnly Property statusinfo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_salesorder_getstatus.slotindex_statusinfo)
        End Get
    End Property

    Public ReadOnly Property diagram_lieferungen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rfc_bapi_salesorder_getstatus.slotindex_diagram_lieferungen)
        End Get
    End Property

End Class

''' <summary>
''' Wrapper for kind rfc_bapi_user_get_detail, with two string slots and one bapiaddr3 object slot.
''' </summary>
Public Class S10_rfc_bapi_user_get_detail
    Inherits NormeLor.Any

    Friend Shared slotindex_cache_results As Integer
    Friend Shared slotindex_username As Integer
    Friend Shared slotindex_address As Integer

    Public Sub New()
        Me.S10classname = "rfc_bapi_user_get_detail"
    End Sub


    ''' <summary>
    ''' Three lookups by name. As with every wrapper here, run this once before any access, since
    ''' all instances share the result.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_cache_results = ic.IndexByName("cache_results")
        slotindex_username = ic.IndexByName("username")
        slotindex_address = ic.IndexByName("address")
    End Sub

    ''' <summary>
    ''' cache_results is stored as a String like the other flags. How its content is read is up to
    ''' the caller.
    ''' </summary>
    Public Property cache_results As String
        Get
            Return ic.StringByIndex(slotindex_cache_results)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_cache_results) = value
        End Set
    End Property

    Public Property username As String
        Get
            Return ic.StringByIndex(slotindex_username)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_username) = value
        End Set
    End Property

    ''' <summary>
    ''' Cast to bapiaddr3 on read. A stored object of another incompatible type throws
    ''' InvalidCastException, and assigning replaces the stored reference.
    ''' </summary>
    Public Property address As bapiaddr3
        Get
            Return CType(ic.ObjectByIndex(slotindex_address), bapiaddr3)
        End Get
        Set(value As bapiaddr3)
            ic.ObjectByIndex(slotindex_address) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new slot-level companion bound to the same ic on each call.
    ''' </summary>
    Public Function Slot() As S10_Slots_rfc_bapi_user_get_detail
        Return New S10_Slots_rfc_bapi_user_get_detail(ic)
    End Function

End Class
