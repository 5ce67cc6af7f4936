' Exposes a fixed set of order header values as typed .NET properties, where each value lives in
' the object reached through the inherited ic member. Initialize_slotindex looks up each slot name
' once through ic.IndexByName and caches the integer result in a Shared field. Every typed
' property afterwards reads or writes through ic.StringByIndex, DateByIndex or DecimalByIndex at
' that cached index. Slot() hands the same ic to S10_Slots_bapi_order_header1, whose read-only
' properties reuse those Shared indices to return slot objects through SlotByIndex instead of
' values. Because the indices are Shared and default to 0, Initialize_slotindex has to run before
' either class touches a field.
Imports guinet
Imports NormeLor
''' <summary>
''' Each instance is a thin typed view that declares no per-instance storage of its own. Every get
''' and set is routed through ic using a class-wide index.
''' </summary>
Public Class S10_bapi_order_header1
    Inherits Any

    ''' <summary>
    ''' The constructor only records the class name string and does not resolve slot indices. A new
    ''' instance therefore relies on Initialize_slotindex having already run, on this instance or
    ''' any other.
    ''' </summary>
    Public Sub New()
        ' The stored value equals the .NET class name with its S10_ prefix dropped.
        Me.S10classname = "bapi_order_header1"
    End Sub

    ''' <summary>
    ''' Resolves each slot name once through ic.IndexByName and caches the result in the matching
    ''' Shared field. Because the fields are Shared, one call on any instance sets the indices for
    ''' all instances and for S10_Slots_bapi_order_header1. A later call overwrites them with
    ''' whatever that instance's ic returns. Until the first call, every index is the Integer
    ''' default 0, so every property addresses position 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' The literal is the name the slot has inside ic, not the .NET property name, although the
        ' two match here. Renaming a property does not require changing the string, but a
        ' different slot name would. Example: if IndexByName("order_number") yields 7,
        ' order_number then reads StringByIndex(7) on every instance.
        slotindex_order_number = ic.IndexByName("order_number")
        slotindex_production_plant = ic.IndexByName("production_plant")
        slotindex_mrp_controller = ic.IndexByName("mrp_controller")
        slotindex_production_scheduler = ic.IndexByName("production_scheduler")
        slotindex_material = ic.IndexByName("material")
        ' expl_date is looked up exactly like the string slots. Whether it is treated as a Date
        ' depends only on which ByIndex accessor its property calls further down.
        slotindex_expl_date = ic.IndexByName("expl_date")
        slotindex_routing_no = ic.IndexByName("routing_no")
        slotindex_reservation_number = ic.IndexByName("reservation_number")
        slotindex_sched_release_date = ic.IndexByName("sched_release_date")
        slotindex_actual_release_date = ic.IndexByName("actual_release_date")
        slotindex_finish_date = ic.IndexByName("finish_date")
        slotindex_start_date = ic.IndexByName("start_date")
        slotindex_production_finish_date = ic.IndexByName("production_finish_date")
        slotindex_production_start_date = ic.IndexByName("production_start_date")
        slotindex_actual_start_date = ic.IndexByName("actual_start_date")
        slotindex_actual_finish_date = ic.IndexByName("actual_finish_date")
        ' scrap, target_quantity and confirmed_quantity are resolved the same way as the others.
        ' Their properties read and write them as Decimal.
        slotindex_scrap = ic.IndexByName("scrap")
        slotindex_target_quantity = ic.IndexByName("target_quantity")
        slotindex_unit = ic.IndexByName("unit")
        slotindex_unit_iso = ic.IndexByName("unit_iso")
        slotindex_priority = ic.IndexByName("priority")
        slotindex_order_type = ic.IndexByName("order_type")
        slotindex_entered_by = ic.IndexByName("entered_by")
        slotindex_enter_date = ic.IndexByName("enter_date")
        slotindex_deletion_flag = ic.IndexByName("deletion_flag")
        slotindex_wbs_element = ic.IndexByName("wbs_element")
        slotindex_conf_no = ic.IndexByName("conf_no")
        slotindex_conf_cnt = ic.IndexByName("conf_cnt")
        slotindex_int_obj_no = ic.IndexByName("int_obj_no")
        ' The time slots resolved from here on are typed String in their properties, not Date.
        ' They go through StringByIndex, so callers receive whatever text that accessor yields.
        slotindex_sched_fin_time = ic.IndexByName("sched_fin_time")
        slotindex_sched_start_time = ic.IndexByName("sched_start_time")
        slotindex_collective_order = ic.IndexByName("collective_order")
        slotindex_order_seq_no = ic.IndexByName("order_seq_no")
        slotindex_finish_time = ic.IndexByName("finish_time")
        slotindex_start_time = ic.IndexByName("start_time")
        slotindex_actual_start_time = ic.IndexByName("actual_start_time")
        slotindex_leading_order = ic.IndexByName("leading_order")
        slotindex_sales_order = ic.IndexByName("sales_order")
        slotindex_sales_order_item = ic.IndexByName("sales_order_item")
        slotindex_prod_sched_profile = ic.IndexByName("prod_sched_profile")
        slotindex_material_text = ic.IndexByName("material_text")
        slotindex_system_status = ic.IndexByName("system_status")
        slotindex_confirmed_quantity = ic.IndexByName("confirmed_quantity")
        slotindex_plan_plant = ic.IndexByName("plan_plant")
        slotindex_batch = ic.IndexByName("batch")
        slotindex_material_external = ic.IndexByName("material_external")
        slotindex_material_guid = ic.IndexByName("material_guid")
        ' This is the last lookup. Adding a slot needs four things: a line here, a Shared field, a
        ' typed property and a matching read-only property in S10_Slots_bapi_order_header1.
        ' Otherwise the new index stays 0 and reads whatever sits at position 0.
        slotindex_material_version = ic.IndexByName("material_version")
    End Sub

    ''' <summary>
    ''' Friend Shared gives one value for all instances and lets S10_Slots_bapi_order_header1 read
    ''' it directly. It holds the cached position of the order_number slot and stays 0 until
    ''' Initialize_slotindex assigns it.
    ''' </summary>
    Friend Shared slotindex_order_number As Integer
    ''' <summary>
    ''' Like every typed property in this class, it keeps no local copy. The getter reads and the
    ''' setter writes ic at the cached index, so the value lives only in ic.
    ''' </summary>
    Public Property order_number As String
        Get
            ' Reads the string at the position cached for order_number. With an uninitialized
            ' index this is position 0, the same position every other property would then use.
            Return Me.ic.StringByIndex(slotindex_order_number)
        End Get
        Set(ByVal Value As String)
            ' The value goes straight to ic with no check in this class. Any rule on length or
            ' content is left to StringByIndex.
            Me.ic.StringByIndex(slotindex_order_number) = Value
        End Set
    End Property
    Friend Shared slotindex_production_plant As Integer
    Public Property production_plant As String
        Get
            Return Me.ic.StringByIndex(slotindex_production_plant)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_production_plant) = Value
        End Set
    End Property
    Friend Shared slotindex_mrp_controller As Integer
    Public Property mrp_controller As String
        Get
            Return Me.ic.StringByIndex(slotindex_mrp_controller)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_mrp_controller) = Value
        End Set
    End Property
    Friend Shared slotindex_production_scheduler As Integer
    Public Property production_scheduler As String
        Get
            Return Me.ic.StringByIndex(slotindex_production_scheduler)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_production_scheduler) = Value
        End Set
    End Property
    Friend Shared slotindex_material As Integer
    Public Property material As String
        Get
            Return Me.ic.StringByIndex(slotindex_material)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_material) = Value
        End Set
    End Property
    ''' <summary>
    ''' expl_date is the first slot bound to the Date accessor pair. Its field follows the same
    ''' Shared, initialize-first rule as the string fields.
    ''' </summary>
    Friend Shared slotindex_expl_date As Integer
    ''' <summary>
    ''' The choice of DateByIndex here, and nothing in Initialize_slotindex, fixes this slot's .NET
    ''' type as Date.
    ''' </summary>
    Public Property expl_date As Date
        Get
            ' Date is a value type, so this getter never returns Nothing. How an empty slot maps
            ' to a Date is decided inside DateByIndex.
            Return Me.ic.DateByIndex(slotindex_expl_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_expl_date) = Value
        End Set
    End Property
    Friend Shared slotindex_routing_no As Integer
    Public Property routing_no As String
        Get
            Return Me.ic.StringByIndex(slotindex_routing_no)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_routing_no) = Value
        End Set
    End Property
    Friend Shared slotindex_reservation_number As Integer
    Public Property reservation_number As String
        Get
            Return Me.ic.StringByIndex(slotindex_reservation_number)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_reservation_number) = Value
        End Set
    End Property
    ''' <summary>
    ''' The scheduled and actual release dates are separate slots with separate cached indices.
    ''' Writing one never changes the other through this class.
    ''' </summary>
    Friend Shared slotindex_sched_release_date As Integer
    Public Property sched_release_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_sched_release_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_sched_release_date) = Value
        End Set
    End Property
    Friend Shared slotindex_actual_release_date As Integer
    Public Property actual_release_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_actual_release_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_actual_release_date) = Value
        End Set
    End Property
    ''' <summary>
    ''' finish_date and start_date, like the production and actual date pairs below, are independent
    ''' slots. This class does not enforce any ordering between start and finish values.
    ''' </summary>
    Friend Shared slotindex_finish_date As Integer
    Public Property finish_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_finish_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_finish_date) = Value
        End Set
    End Property
    Friend Shared slotindex_start_date As Integer
    Public Property start_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_start_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_start_date) = Value
        End Set
    End Property
    Friend Shared slotindex_production_finish_date As Integer
    Public Property production_finish_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_production_finish_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_production_finish_date) = Value
        End Set
    End Property
    Friend Shared slotindex_production_start_date As Integer
    Public Property production_start_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_production_start_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_production_start_date) = Value
        End Set
    End Property
    Friend Shared slotindex_actual_start_date As Integer
    Public Property actual_start_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_actual_start_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_actual_start_date) = Value
        End Set
    End Property
    Friend Shared slotindex_actual_finish_date As Integer
    Public Property actual_finish_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_actual_finish_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_actual_finish_date) = Value
        End Set
    End Property
    ''' <summary>
    ''' scrap is the first slot read as Decimal. Its index is cached the same way as every other
    ''' field.
    ''' </summary>
    Friend Shared slotindex_scrap As Integer
    ''' <summary>
    ''' DecimalByIndex is used in both directions, so the value is exchanged with ic as a Decimal
    ''' rather than as text.
    ''' </summary>
    Public Property scrap As Decimal
        Get
            Return Me.ic.DecimalByIndex(slotindex_scrap)
        End Get
        Set(ByVal Value As Decimal)
            Me.ic.DecimalByIndex(slotindex_scrap) = Value
        End Set
    End Property
    Friend Shared slotindex_target_quantity As Integer
    ''' <summary>
    ''' target_quantity uses the same Decimal accessor pair as scrap. Neither property relates the
    ''' two values to each other in this class.
    ''' </summary>
    Public Property target_quantity As Decimal
        Get
            Return Me.ic.DecimalByIndex(slotindex_target_quantity)
        End Get
        Set(ByVal Value As Decimal)
            Me.ic.DecimalByIndex(slotindex_target_quantity) = Value
        End Set
    End Property
    ''' <summary>
    ''' unit and unit_iso are two separate slots with their own indices. Setting one does not update
    ''' the other here.
    ''' </summary>
    Friend Shared slotindex_unit As Integer
    Public Property unit As String
        Get
            Return Me.ic.StringByIndex(slotindex_unit)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_unit) = Value
        End Set
    End Property
    Friend Shared slotindex_unit_iso As Integer
    Public Property unit_iso As String
        Get
            Return Me.ic.StringByIndex(slotindex_unit_iso)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_unit_iso) = Value
        End Set
    End Property
    Friend Shared slotindex_priority As Integer
    Public Property priority As String
        Get
            Return Me.ic.StringByIndex(slotindex_priority)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_priority) = Value
        End Set
    End Property
    Friend Shared slotindex_order_type As Integer
    Public Property order_type As String
        Get
            Return Me.ic.StringByIndex(slotindex_order_type)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_order_type) = Value
        End Set
    End Property
    Friend Shared slotindex_entered_by As Integer
    Public Property entered_by As String
        Get
            Return Me.ic.StringByIndex(slotindex_entered_by)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_entered_by) = Value
        End Set
    End Property
    Friend Shared slotindex_enter_date As Integer
    ''' <summary>
    ''' enter_date is Date-typed and round-trips through DateByIndex. entered_by, just above it, is
    ''' plain String.
    ''' </summary>
    Public Property enter_date As Date
        Get
            Return Me.ic.DateByIndex(slotindex_enter_date)
        End Get
        Set(ByVal Value As Date)
            Me.ic.DateByIndex(slotindex_enter_date) = Value
        End Set
    End Property
    Friend Shared slotindex_deletion_flag As Integer
    ''' <summary>
    ''' deletion_flag is typed String, not Boolean. Callers receive and must compare the raw text,
    ''' because this class performs no conversion.
    ''' </summary>
    Public Property deletion_flag As String
        Get
            Return Me.ic.StringByIndex(slotindex_deletion_flag)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_deletion_flag) = Value
        End Set
    End Property
    Friend Shared slotindex_wbs_element As Integer
    Public Property wbs_element As String
        Get
            Return Me.ic.StringByIndex(slotindex_wbs_element)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_wbs_element) = Value
        End Set
    End Property
    Friend Shared slotindex_conf_no As Integer
    Public Property conf_no As String
        Get
            Return Me.ic.StringByIndex(slotindex_conf_no)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_conf_no) = Value
        End Set
    End Property
    Friend Shared slotindex_conf_cnt As Integer
    Public Property conf_cnt As String
        Get
            Return Me.ic.StringByIndex(slotindex_conf_cnt)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_conf_cnt) = Value
        End Set
    End Property
    Friend Shared slotindex_int_obj_no As Integer
    Public Property int_obj_no As String
        Get
            Return Me.ic.StringByIndex(slotindex_int_obj_no)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_int_obj_no) = Value
        End Set
    End Property
    Friend Shared slotindex_sched_fin_time As Integer
    ''' <summary>
    ''' sched_fin_time is String-typed even though the date slots are Date. It is read and written
    ''' through StringByIndex, so no Date conversion happens in this class.
    ''' </summary>
    Public Property sched_fin_time As String
        Get
            Return Me.ic.StringByIndex(slotindex_sched_fin_time)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_sched_fin_time) = Value
        End Set
    End Property
    Friend Shared slotindex_sched_start_time As Integer
    Public Property sched_start_time As String
        Get
            Return Me.ic.StringByIndex(slotindex_sched_start_time)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_sched_start_time) = Value
        End Set
    End Property
    Friend Shared slotindex_collective_order As Integer
    Public Property collective_order As String
        Get
            Return Me.ic.StringByIndex(slotindex_collective_order)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_collective_order) = Value
        End Set
    End Property
    Friend Shared slotindex_order_seq_no As Integer
    Public Property order_seq_no As String
        Get
            Return Me.ic.StringByIndex(slotindex_order_seq_no)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_order_seq_no) = Value
        End Set
    End Property
    Friend Shared slotindex_finish_time As Integer
    ''' <summary>
    ''' finish_time, start_time and actual_start_time share the String typing of the scheduled
    ''' times. They are kept apart from their Date counterparts, and combining date and time is left
    ''' to callers.
    ''' </summary>
    Public Property finish_time As String
        Get
            Return Me.ic.StringByIndex(slotindex_finish_time)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_finish_time) = Value
        End Set
    End Property
    Friend Shared slotindex_start_time As Integer
    Public Property start_time As String
        Get
            Return Me.ic.StringByIndex(slotindex_start_time)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_start_time) = Value
        End Set
    End Property
    Friend Shared slotindex_actual_start_time As Integer
    Public Property actual_start_time As String
        Get
            Return Me.ic.StringByIndex(slotindex_actual_start_time)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_actual_start_time) = Value
        End Set
    End Property
    Friend Shared slotindex_leading_order As Integer
    Public Property leading_order As String
        Get
            Return Me.ic.StringByIndex(slotindex_leading_order)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_leading_order) = Value
        End Set
    End Property
    Friend Shared slotindex_sales_order As Integer
    Public Property sales_order As String
        Get
            Return Me.ic.StringByIndex(slotindex_sales_order)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_sales_order) = Value
        End Set
    End Property
    Friend Shared slotindex_sales_order_item As Integer
    Public Property sales_order_item As String
        Get
            Return Me.ic.StringByIndex(slotindex_sales_order_item)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_sales_order_item) = Value
        End Set
    End Property
    Friend Shared slotindex_prod_sched_profile As Integer
    Public Property prod_sched_profile As String
        Get
            Return Me.ic.StringByIndex(slotindex_prod_sched_profile)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_prod_sched_profile) = Value
        End Set
    End Property
    Friend Shared slotindex_material_text As Integer
    Public Property material_text As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_text)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_material_text) = Value
        End Set
    End Property
    Friend Shared slotindex_system_status As Integer
    ''' <summary>
    ''' system_status is exposed as one String. Any splitting or interpretation of its content
    ''' happens outside this class.
    ''' </summary>
    Public Property system_status As String
        Get
            Return Me.ic.StringByIndex(slotindex_system_status)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_system_status) = Value
        End Set
    End Property
    Friend Shared slotindex_confirmed_quantity As Integer
    ''' <summary>
    ''' confirmed_quantity is the third Decimal slot and is handled exactly like scrap and
    ''' target_quantity.
    ''' </summary>
    Public Property confirmed_quantity As Decimal
        Get
            Return Me.ic.DecimalByIndex(slotindex_confirmed_quantity)
        End Get
        Set(ByVal Value As Decimal)
            Me.ic.DecimalByIndex(slotindex_confirmed_quantity) = Value
        End Set
    End Property
    Friend Shared slotindex_plan_plant As Integer
    Public Property plan_plant As String
        Get
            Return Me.ic.StringByIndex(slotindex_plan_plant)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_plan_plant) = Value
        End Set
    End Property
    Friend Shared slotindex_batch As Integer
    Public Property batch As String
        Get
            Return Me.ic.StringByIndex(slotindex_batch)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_batch) = Value
        End Set
    End Property
    Friend Shared slotindex_material_external As Integer
    Public Property material_external As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_external)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_material_external) = Value
        End Set
    End Property
    Friend Shared slotindex_material_guid As Integer
    ''' <summary>
    ''' material_guid is typed String, not System.Guid. The value is neither parsed nor
    ''' format-checked here.
    ''' </summary>
    Public Property material_guid As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_guid)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_material_guid) = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the last index field. Like every slotindex_ field, it needs its IndexByName line in
    ''' Initialize_slotindex, or it remains 0.
    ''' </summary>
    Friend Shared slotindex_material_version As Integer
    Public Property material_version As String
        Get
            Return Me.ic.StringByIndex(slotindex_material_version)
        End Get
        Set(ByVal Value As String)
            Me.ic.StringByIndex(slotindex_material_version) = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new S10_Slots_bapi_order_header1 on each call rather than caching one. The wrapper
    ''' receives this instance's ic and reads the same Shared indices, so it addresses the same
    ''' slots as the typed properties.
    ''' </summary>
    Function Slot() As S10_Slots_bapi_order_header1
        ' Only ic is handed over. S10classname and any other member of this instance are not
        ' reachable from the wrapper.
        Return New S10_Slots_bapi_order_header1(ic)
    End Function
End Class

''' <summary>
''' Offers the same slot names as S10_bapi_order_header1 but returns slot objects through
''' SlotByIndex instead of typed values. It has no indices of its own: it reads that class's Shared
''' fields and so shares the initialize-first precondition.
''' </summary>
Public Class S10_Slots_bapi_order_header1

    ''' <summary>
    ''' The field is Public and mutable. Reassigning it after construction makes every later
    ''' property read on this wrapper address the new object, with indices still taken from
    ''' S10_bapi_order_header1.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Stores the given object without any check. In this code the caller is Slot() on
    ''' S10_bapi_order_header1.
    ''' </summary>
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub

    ''' <summary>
    ''' Each read-only property evaluates the Shared index on every read. An index changed by a
    ''' later Initialize_slotindex call therefore takes effect at once.
    ''' </summary>
    ReadOnly Property order_number As Slot
        Get
            ' Example: if slotindex_order_number is 3, this returns SlotByIndex(3). If
            ' Initialize_slotindex never ran, it returns SlotByIndex(0), the same slot
            ' production_plant would return.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_order_number)
        End Get
    End Property
    ReadOnly Property production_plant As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_production_plant)
        End Get
    End Property
    ReadOnly Property mrp_controller As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_mrp_controller)
        End Get
    End Property
    ReadOnly Property production_scheduler As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_production_scheduler)
        End Get
    End Property
    ReadOnly Property material As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_material)
        End Get
    End Property
    ReadOnly Property expl_date As Slot
        Get
            ' Date-, Decimal- and String-typed slots all come back here as the same Slot type. The
            ' type distinction exists only in the properties of S10_bapi_order_header1.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_expl_date)
        End Get
    End Property
    ReadOnly Property routing_no As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_routing_no)
        End Get
    End Property
    ReadOnly Property reservation_number As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_reservation_number)
        End Get
    End Property
    ReadOnly Property sched_release_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_sched_release_date)
        End Get
    End Property
    ReadOnly Property actual_release_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_actual_release_date)
        End Get
    End Property
    ReadOnly Property finish_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_finish_date)
        End Get
    End Property
    ReadOnly Property start_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_start_date)
        End Get
    End Property
    ReadOnly Property production_finish_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_production_finish_date)
        End Get
    End Property
    ReadOnly Property production_start_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_production_start_date)
        End Get
    End Property
    ReadOnly Property actual_start_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_actual_start_date)
        End Get
    End Property
    ReadOnly Property actual_finish_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_actual_finish_date)
        End Get
    End Property
    ReadOnly Property scrap As Slot
        Get
            ' scrap is returned as a Slot, not as a Decimal, so any conversion of its content is
            ' up to the caller of the returned slot.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_scrap)
        End Get
    End Property
    ReadOnly Property target_quantity As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_target_quantity)
        End Get
    End Property
    ReadOnly Property unit As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_unit)
        End Get
    End Property
    ReadOnly Property unit_iso As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_unit_iso)
        End Get
    End Property
    ReadOnly Property priority As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_priority)
        End Get
    End Property
    ReadOnly Property order_type As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_order_type)
        End Get
    End Property
    ReadOnly Property entered_by As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_entered_by)
        End Get
    End Property
    ReadOnly Property enter_date As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_enter_date)
        End Get
    End Property
    ReadOnly Property deletion_flag As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_deletion_flag)
        End Get
    End Property
    ReadOnly Property wbs_element As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_wbs_element)
        End Get
    End Property
    ReadOnly Property conf_no As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_conf_no)
        End Get
    End Property
    ReadOnly Property conf_cnt As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_conf_cnt)
        End Get
    End Property
    ReadOnly Property int_obj_no As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_int_obj_no)
        End Get
    End Property
    ReadOnly Property sched_fin_time As Slot
        Get
            ' The time slots are returned the same way as every other slot. Their String typing in
            ' the value class has no effect here.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_sched_fin_time)
        End Get
    End Property
    ReadOnly Property sched_start_time As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_sched_start_time)
        End Get
    End Property
    ReadOnly Property collective_order As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_collective_order)
        End Get
    End Property
    ReadOnly Property order_seq_no As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_order_seq_no)
        End Get
    End Property
    ReadOnly Property finish_time As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_finish_time)
        End Get
    End Property
    ReadOnly Property start_time As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_start_time)
        End Get
    End Property
    ReadOnly Property actual_start_time As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_actual_start_time)
        End Get
    End Property
    ReadOnly Property leading_order As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_leading_order)
        End Get
    End Property
    ReadOnly Property sales_order As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_sales_order)
        End Get
    End Property
    ReadOnly Property sales_order_item As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_sales_order_item)
        End Get
    End Property
    ReadOnly Property prod_sched_profile As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_prod_sched_profile)
        End Get
    End Property
    ReadOnly Property material_text As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_material_text)
        End Get
    End Property
    ReadOnly Property system_status As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_system_status)
        End Get
    End Property
    ReadOnly Property confirmed_quantity As Slot
        Get
            ' confirmed_quantity uses its own Shared index, so it stays independent of
            ' target_quantity even though both are quantities.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_confirmed_quantity)
        End Get
    End Property
    ReadOnly Property plan_plant As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_plan_plant)
        End Get
    End Property
    ReadOnly Property batch As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_batch)
        End Get
    End Property
    ReadOnly Property material_external As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_material_external)
        End Get
    End Property
    ReadOnly Property material_guid As Slot
        Get
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_material_guid)
        End Get
    End Property
    ''' <summary>
    ''' This is the last property. It must stay in step with slotindex_material_version and with the
    ''' matching typed property whenever slots are added or renamed.
    ''' </summary>
    ReadOnly Property material_version As Slot
        Get
            ' If the index was never resolved, this returns the slot at position 0 rather than
            ' material_version's own slot.
            Return Me.ic.SlotByIndex(S10_bapi_order_header1.slotindex_material_version)
        End Get
    End Property

End Class
