' Gives typed property access to 47 named slots, all reached through the inherited ic member, by
' turning each slot name into a numeric index once and then reading and writing by that index.
' Initialize_slotindex looks up every name with ic.IndexByName and stores the result in a Friend
' Shared field, so it has to run before any property is used. Each property then calls the
' accessor that matches its slot's type: String, Decimal, Date, or, for statustext, an object.
' Slot() passes ic to S10_Slots_bapi_order_operation1, whose read-only properties use the same
' shared indexes to return the slot itself instead of its value.
Option Strict Off
Option Explicit On
Imports System
Imports NormeLor

''' <summary>
''' Every slot follows one three-part pattern: a Const holding the slot's name, a Friend Shared
''' Integer holding its index, and a property that reads and writes by that index. Adding a slot
''' means adding all three parts, a line in Initialize_slotindex, and a matching read-only property
''' in S10_Slots_bapi_order_operation1. If the Initialize_slotindex line is left out, the new index
''' stays at the Integer default of 0, and the property asks for index 0 instead of its own slot.
''' </summary>
Public Class S10_bapi_order_operation1
    Inherits NormeLor.Any
''' <summary>
''' Only sets S10classname, to the name without the S10_ prefix. No slot index is looked up here, so
''' constructing an instance does not by itself make the properties usable.
''' </summary>
Public Sub New()
    S10classname = "bapi_order_operation1"
End Sub
''' <summary>
''' Each Const text is the key passed to ic.IndexByName and must match the slot name exactly.
''' Renaming the property does not change which slot is used; only editing this string does. The
''' constants have no access modifier, so they are Private to this class, which is why the wrapper
''' class works with indexes and not names.
''' </summary>
Const slotname_routing_no = "routing_no"
''' <summary>
''' Shared means one index per type, not one per instance: a value stored by Initialize_slotindex on
''' any instance is seen by every other instance and by the wrapper class. Friend lets
''' S10_Slots_bapi_order_operation1 in the same assembly read the field, but keeps it hidden from
''' other assemblies.
''' </summary>
Friend Shared slotindex_routing_no As Integer

Const slotname_counter = "counter"
Friend Shared slotindex_counter As Integer

Const slotname_sequence_no = "sequence_no"
Friend Shared slotindex_sequence_no As Integer

''' <summary>
''' conf_no and conf_cnt are two separate string slots. Nothing here ties their values together, so
''' a caller that changes one must set the other itself.
''' </summary>
Const slotname_conf_no = "conf_no"
Friend Shared slotindex_conf_no As Integer

Const slotname_conf_cnt = "conf_cnt"
Friend Shared slotindex_conf_cnt As Integer

''' <summary>
''' purchase_req_no and purchase_req_item are likewise independent, and no check here requires both
''' to be set together.
''' </summary>
Const slotname_purchase_req_no = "purchase_req_no"
Friend Shared slotindex_purchase_req_no As Integer

Const slotname_purchase_req_item = "purchase_req_item"
Friend Shared slotindex_purchase_req_item As Integer

Const slotname_group_counter = "group_counter"
Friend Shared slotindex_group_counter As Integer

Const slotname_task_list_type = "task_list_type"
Friend Shared slotindex_task_list_type As Integer

Const slotname_task_list_group = "task_list_group"
Friend Shared slotindex_task_list_group As Integer

Const slotname_operation_number = "operation_number"
Friend Shared slotindex_operation_number As Integer

Const slotname_opr_cntrl_key = "opr_cntrl_key"
Friend Shared slotindex_opr_cntrl_key As Integer

Const slotname_prod_plant = "prod_plant"
Friend Shared slotindex_prod_plant As Integer

Const slotname_description = "description"
Friend Shared slotindex_description As Integer

Const slotname_description2 = "description2"
Friend Shared slotindex_description2 As Integer

Const slotname_standard_value_key = "standard_value_key"
Friend Shared slotindex_standard_value_key As Integer

''' <summary>
''' The six activity_type slots are separate string slots with numbered names. No array or loop
''' covers them, so code that needs all six has to use each property by name.
''' </summary>
Const slotname_activity_type_1 = "activity_type_1"
Friend Shared slotindex_activity_type_1 As Integer

Const slotname_activity_type_2 = "activity_type_2"
Friend Shared slotindex_activity_type_2 As Integer

Const slotname_activity_type_3 = "activity_type_3"
Friend Shared slotindex_activity_type_3 As Integer

Const slotname_activity_type_4 = "activity_type_4"
Friend Shared slotindex_activity_type_4 As Integer

Const slotname_activity_type_5 = "activity_type_5"
Friend Shared slotindex_activity_type_5 As Integer

Const slotname_activity_type_6 = "activity_type_6"
Friend Shared slotindex_activity_type_6 As Integer

Const slotname_unit = "unit"
Friend Shared slotindex_unit As Integer

Const slotname_unit_iso = "unit_iso"
Friend Shared slotindex_unit_iso As Integer

''' <summary>
''' quantity and scrap are the only Decimal slots in this class. They go through DecimalByIndex, so
''' no text is parsed into numbers anywhere in this class.
''' </summary>
Const slotname_quantity = "quantity"
Friend Shared slotindex_quantity As Integer

Const slotname_scrap = "scrap"
Friend Shared slotindex_scrap As Integer

''' <summary>
''' The earl_ block and the late_ block below each hold eight slots: four dates typed Date and four
''' times typed String, paired by name as start exec, start proc, start teard and fin exec. The date
''' and the time of one point live in two separate slots, so combining them into one moment is left
''' to the caller.
''' </summary>
Const slotname_earl_sched_start_date_exec = "earl_sched_start_date_exec"
Friend Shared slotindex_earl_sched_start_date_exec As Integer

Const slotname_earl_sched_start_time_exec = "earl_sched_start_time_exec"
Friend Shared slotindex_earl_sched_start_time_exec As Integer

Const slotname_earl_sched_start_date_proc = "earl_sched_start_date_proc"
Friend Shared slotindex_earl_sched_start_date_proc As Integer

Const slotname_earl_sched_start_time_proc = "earl_sched_start_time_proc"
Friend Shared slotindex_earl_sched_start_time_proc As Integer

Const slotname_earl_sched_start_date_teard = "earl_sched_start_date_teard"
Friend Shared slotindex_earl_sched_start_date_teard As Integer

Const slotname_earl_sched_start_time_teard = "earl_sched_start_time_teard"
Friend Shared slotindex_earl_sched_start_time_teard As Integer

Const slotname_earl_sched_fin_date_exec = "earl_sched_fin_date_exec"
Friend Shared slotindex_earl_sched_fin_date_exec As Integer

Const slotname_earl_sched_fin_time_exec = "earl_sched_fin_time_exec"
Friend Shared slotindex_earl_sched_fin_time_exec As Integer

''' <summary>
''' Mirrors the earl_ block name for name, with the late_ prefix. Keep the two blocks in step when
''' adding or removing a pair.
''' </summary>
Const slotname_late_sched_start_date_exec = "late_sched_start_date_exec"
Friend Shared slotindex_late_sched_start_date_exec As Integer

Const slotname_late_sched_start_time_exec = "late_sched_start_time_exec"
Friend Shared slotindex_late_sched_start_time_exec As Integer

Const slotname_late_sched_start_date_proc = "late_sched_start_date_proc"
Friend Shared slotindex_late_sched_start_date_proc As Integer

Const slotname_late_sched_start_time_proc = "late_sched_start_time_proc"
Friend Shared slotindex_late_sched_start_time_proc As Integer

Const slotname_late_sched_start_date_teard = "late_sched_start_date_teard"
Friend Shared slotindex_late_sched_start_date_teard As Integer

Const slotname_late_sched_start_time_teard = "late_sched_start_time_teard"
Friend Shared slotindex_late_sched_start_time_teard As Integer

Const slotname_late_sched_fin_date_exec = "late_sched_fin_date_exec"
Friend Shared slotindex_late_sched_fin_date_exec As Integer

Const slotname_late_sched_fin_time_exec = "late_sched_fin_time_exec"
Friend Shared slotindex_late_sched_fin_time_exec As Integer

''' <summary>
''' work_center and work_center_text are stored separately, and setting one does not update the
''' other.
''' </summary>
Const slotname_work_center = "work_center"
Friend Shared slotindex_work_center As Integer

Const slotname_work_center_text = "work_center_text"
Friend Shared slotindex_work_center_text As Integer

''' <summary>
''' system_status is a plain string slot, while statustext below holds a tj02t object. They are
''' separate slots, and neither property reads or writes the other.
''' </summary>
Const slotname_system_status = "system_status"
Friend Shared slotindex_system_status As Integer

Const slotname_suboperation = "suboperation"
Friend Shared slotindex_suboperation As Integer

''' <summary>
''' statustext is the last slot declared and the only one whose value is an object rather than a
''' string, number or date.
''' </summary>
Const slotname_statustext = "statustext"
Friend Shared slotindex_statustext As Integer

''' <summary>
''' Looks up every slot name and stores the index in the matching shared field. It is an instance
''' method because it needs this instance's ic for the lookups, yet its effect covers the whole
''' type: one call on any instance prepares all instances, which relies on every instance giving the
''' same index for a given name. Each lookup is independent, so their order does not matter, and
''' calling the method again simply repeats them and overwrites the fields.
''' </summary>
Public Sub Initialize_slotindex()
    ' Example: if IndexByName returned 3 for "routing_no", every later get or set of routing_no on
    ' any instance would call StringByIndex(3), until this method runs again.
    slotindex_routing_no = ic.IndexByName(slotname_routing_no)
    slotindex_counter = ic.IndexByName(slotname_counter)
    slotindex_sequence_no = ic.IndexByName(slotname_sequence_no)
    slotindex_conf_no = ic.IndexByName(slotname_conf_no)
    slotindex_conf_cnt = ic.IndexByName(slotname_conf_cnt)
    slotindex_purchase_req_no = ic.IndexByName(slotname_purchase_req_no)
    slotindex_purchase_req_item = ic.IndexByName(slotname_purchase_req_item)
    slotindex_group_counter = ic.IndexByName(slotname_group_counter)
    slotindex_task_list_type = ic.IndexByName(slotname_task_list_type)
    slotindex_task_list_group = ic.IndexByName(slotname_task_list_group)
    slotindex_operation_number = ic.IndexByName(slotname_operation_number)
    slotindex_opr_cntrl_key = ic.IndexByName(slotname_opr_cntrl_key)
    slotindex_prod_plant = ic.IndexByName(slotname_prod_plant)
    slotindex_description = ic.IndexByName(slotname_description)
    slotindex_description2 = ic.IndexByName(slotname_description2)
    slotindex_standard_value_key = ic.IndexByName(slotname_standard_value_key)
    slotindex_activity_type_1 = ic.IndexByName(slotname_activity_type_1)
    slotindex_activity_type_2 = ic.IndexByName(slotname_activity_type_2)
    slotindex_activity_type_3 = ic.IndexByName(slotname_activity_type_3)
    slotindex_activity_type_4 = ic.IndexByName(slotname_activity_type_4)
    slotindex_activity_type_5 = ic.IndexByName(slotname_activity_type_5)
    slotindex_activity_type_6 = ic.IndexByName(slotname_activity_type_6)
    slotindex_unit = ic.IndexByName(slotname_unit)
    slotindex_unit_iso = ic.IndexByName(slotname_unit_iso)
    slotindex_quantity = ic.IndexByName(slotname_quantity)
    slotindex_scrap = ic.IndexByName(slotname_scrap)
    ' The sixteen schedule slots are looked up in the order they are declared, earl_ first and
    ' then late_. Keeping that order makes a missing line easy to spot.
    slotindex_earl_sched_start_date_exec = ic.IndexByName(slotname_earl_sched_start_date_exec)
    slotindex_earl_sched_start_time_exec = ic.IndexByName(slotname_earl_sched_start_time_exec)
    slotindex_earl_sched_start_date_proc = ic.IndexByName(slotname_earl_sched_start_date_proc)
    slotindex_earl_sched_start_time_proc = ic.IndexByName(slotname_earl_sched_start_time_proc)
    slotindex_earl_sched_start_date_teard = ic.IndexByName(slotname_earl_sched_start_date_teard)
    slotindex_earl_sched_start_time_teard = ic.IndexByName(slotname_earl_sched_start_time_teard)
    slotindex_earl_sched_fin_date_exec = ic.IndexByName(slotname_earl_sched_fin_date_exec)
    slotindex_earl_sched_fin_time_exec = ic.IndexByName(slotname_earl_sched_fin_time_exec)
    slotindex_late_sched_start_date_exec = ic.IndexByName(slotname_late_sched_start_date_exec)
    slotindex_late_sched_start_time_exec = ic.IndexByName(slotname_late_sched_start_time_exec)
    slotindex_late_sched_start_date_proc = ic.IndexByName(slotname_late_sched_start_date_proc)
    slotindex_late_sched_start_time_proc = ic.IndexByName(slotname_late_sched_start_time_proc)
    slotindex_late_sched_start_date_teard = ic.IndexByName(slotname_late_sched_start_date_teard)
    slotindex_late_sched_start_time_teard = ic.IndexByName(slotname_late_sched_start_time_teard)
    slotindex_late_sched_fin_date_exec = ic.IndexByName(slotname_late_sched_fin_date_exec)
    slotindex_late_sched_fin_time_exec = ic.IndexByName(slotname_late_sched_fin_time_exec)
    slotindex_work_center = ic.IndexByName(slotname_work_center)
    slotindex_work_center_text = ic.IndexByName(slotname_work_center_text)
    slotindex_system_status = ic.IndexByName(slotname_system_status)
    slotindex_suboperation = ic.IndexByName(slotname_suboperation)
    ' statustext is looked up like the other slots; its index is later used with ObjectByIndex
    ' instead of a typed accessor.
    slotindex_statustext = ic.IndexByName(slotname_statustext)
End Sub

''' <summary>
''' Every property has the same shape. The getter assigns to the property name, which is how Visual
''' Basic sets the return value, and the setter passes value straight through without checking it.
''' Nothing is cached, so each get reads through ic again and sees the latest value stored by a set.
''' </summary>
Public Property routing_no() As String
    Get
            routing_no = ic.StringByIndex(slotindex_routing_no)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_routing_no) = value
    End Set
End Property


''' <summary>
''' counter is a String despite its name, so it is never incremented here; any numeric handling is
''' up to the caller.
''' </summary>
Public Property counter() As String
    Get
            counter = ic.StringByIndex(slotindex_counter)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_counter) = value
    End Set
End Property


Public Property sequence_no() As String
    Get
            sequence_no = ic.StringByIndex(slotindex_sequence_no)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_sequence_no) = value
    End Set
End Property


Public Property conf_no() As String
    Get
            conf_no = ic.StringByIndex(slotindex_conf_no)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_conf_no) = value
    End Set
End Property


Public Property conf_cnt() As String
    Get
            conf_cnt = ic.StringByIndex(slotindex_conf_cnt)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_conf_cnt) = value
    End Set
End Property


Public Property purchase_req_no() As String
    Get
            purchase_req_no = ic.StringByIndex(slotindex_purchase_req_no)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_purchase_req_no) = value
    End Set
End Property


Public Property purchase_req_item() As String
    Get
            purchase_req_item = ic.StringByIndex(slotindex_purchase_req_item)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_purchase_req_item) = value
    End Set
End Property


Public Property group_counter() As String
    Get
            group_counter = ic.StringByIndex(slotindex_group_counter)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_group_counter) = value
    End Set
End Property


Public Property task_list_type() As String
    Get
            task_list_type = ic.StringByIndex(slotindex_task_list_type)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_task_list_type) = value
    End Set
End Property


Public Property task_list_group() As String
    Get
            task_list_group = ic.StringByIndex(slotindex_task_list_group)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_task_list_group) = value
    End Set
End Property


''' <summary>
''' operation_number is held as a String, so values compare as text: "0010" and "10" are different
''' values here.
''' </summary>
Public Property operation_number() As String
    Get
            operation_number = ic.StringByIndex(slotindex_operation_number)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_operation_number) = value
    End Set
End Property


Public Property opr_cntrl_key() As String
    Get
            opr_cntrl_key = ic.StringByIndex(slotindex_opr_cntrl_key)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_opr_cntrl_key) = value
    End Set
End Property


Public Property prod_plant() As String
    Get
            prod_plant = ic.StringByIndex(slotindex_prod_plant)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_prod_plant) = value
    End Set
End Property


Public Property description() As String
    Get
            description = ic.StringByIndex(slotindex_description)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_description) = value
    End Set
End Property


''' <summary>
''' description2 is a slot of its own; nothing here joins text into, or splits text from,
''' description.
''' </summary>
Public Property description2() As String
    Get
            description2 = ic.StringByIndex(slotindex_description2)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_description2) = value
    End Set
End Property


Public Property standard_value_key() As String
    Get
            standard_value_key = ic.StringByIndex(slotindex_standard_value_key)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_standard_value_key) = value
    End Set
End Property


Public Property activity_type_1() As String
    Get
            activity_type_1 = ic.StringByIndex(slotindex_activity_type_1)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_1) = value
    End Set
End Property


Public Property activity_type_2() As String
    Get
            activity_type_2 = ic.StringByIndex(slotindex_activity_type_2)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_2) = value
    End Set
End Property


Public Property activity_type_3() As String
    Get
            activity_type_3 = ic.StringByIndex(slotindex_activity_type_3)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_3) = value
    End Set
End Property


Public Property activity_type_4() As String
    Get
            activity_type_4 = ic.StringByIndex(slotindex_activity_type_4)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_4) = value
    End Set
End Property


Public Property activity_type_5() As String
    Get
            activity_type_5 = ic.StringByIndex(slotindex_activity_type_5)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_5) = value
    End Set
End Property


Public Property activity_type_6() As String
    Get
            activity_type_6 = ic.StringByIndex(slotindex_activity_type_6)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_activity_type_6) = value
    End Set
End Property


''' <summary>
''' unit and unit_iso are independent string slots, and setting one leaves the other as it was.
''' </summary>
Public Property unit() As String
    Get
            unit = ic.StringByIndex(slotindex_unit)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_unit) = value
    End Set
End Property


Public Property unit_iso() As String
    Get
            unit_iso = ic.StringByIndex(slotindex_unit_iso)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_unit_iso) = value
    End Set
End Property


''' <summary>
''' Example: if the lookup gave quantity index 25, this getter calls DecimalByIndex(25) and returns
''' its result unchanged; no rounding or range check happens in this class.
''' </summary>
Public Property quantity() As Decimal
    Get
            quantity = ic.DecimalByIndex(slotindex_quantity)
    End Get
    Set(value As Decimal)
            ic.DecimalByIndex(slotindex_quantity) = value
    End Set
End Property


''' <summary>
''' scrap is read and written independently of quantity, and no relation between the two values is
''' enforced here.
''' </summary>
Public Property scrap() As Decimal
    Get
            scrap = ic.DecimalByIndex(slotindex_scrap)
    End Get
    Set(value As Decimal)
            ic.DecimalByIndex(slotindex_scrap) = value
    End Set
End Property


''' <summary>
''' Dates go through DateByIndex and come back as Date values. A Date always has a time component,
''' but the time of day for this point is kept in the separate String slot that follows.
''' </summary>
Public Property earl_sched_start_date_exec() As Date
    Get
            earl_sched_start_date_exec = ic.DateByIndex(slotindex_earl_sched_start_date_exec)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_earl_sched_start_date_exec) = value
    End Set
End Property


''' <summary>
''' Time strings pass through unchanged in both directions, so their format is whatever was stored;
''' no parsing or validation happens here.
''' </summary>
Public Property earl_sched_start_time_exec() As String
    Get
            earl_sched_start_time_exec = ic.StringByIndex(slotindex_earl_sched_start_time_exec)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_earl_sched_start_time_exec) = value
    End Set
End Property


Public Property earl_sched_start_date_proc() As Date
    Get
            earl_sched_start_date_proc = ic.DateByIndex(slotindex_earl_sched_start_date_proc)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_earl_sched_start_date_proc) = value
    End Set
End Property


Public Property earl_sched_start_time_proc() As String
    Get
            earl_sched_start_time_proc = ic.StringByIndex(slotindex_earl_sched_start_time_proc)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_earl_sched_start_time_proc) = value
    End Set
End Property


Public Property earl_sched_start_date_teard() As Date
    Get
            earl_sched_start_date_teard = ic.DateByIndex(slotindex_earl_sched_start_date_teard)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_earl_sched_start_date_teard) = value
    End Set
End Property


Public Property earl_sched_start_time_teard() As String
    Get
            earl_sched_start_time_teard = ic.StringByIndex(slotindex_earl_sched_start_time_teard)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_earl_sched_start_time_teard) = value
    End Set
End Property


''' <summary>
''' The fin_ date and time slots close the earl_ block. There is a fin pair only for exec, not for
''' proc or teard.
''' </summary>
Public Property earl_sched_fin_date_exec() As Date
    Get
            earl_sched_fin_date_exec = ic.DateByIndex(slotindex_earl_sched_fin_date_exec)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_earl_sched_fin_date_exec) = value
    End Set
End Property


Public Property earl_sched_fin_time_exec() As String
    Get
            earl_sched_fin_time_exec = ic.StringByIndex(slotindex_earl_sched_fin_time_exec)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_earl_sched_fin_time_exec) = value
    End Set
End Property


''' <summary>
''' Uses the same typing as the earl_ block: Date for the date slots and String for the time slots.
''' </summary>
Public Property late_sched_start_date_exec() As Date
    Get
            late_sched_start_date_exec = ic.DateByIndex(slotindex_late_sched_start_date_exec)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_late_sched_start_date_exec) = value
    End Set
End Property


Public Property late_sched_start_time_exec() As String
    Get
            late_sched_start_time_exec = ic.StringByIndex(slotindex_late_sched_start_time_exec)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_late_sched_start_time_exec) = value
    End Set
End Property


Public Property late_sched_start_date_proc() As Date
    Get
            late_sched_start_date_proc = ic.DateByIndex(slotindex_late_sched_start_date_proc)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_late_sched_start_date_proc) = value
    End Set
End Property


Public Property late_sched_start_time_proc() As String
    Get
            late_sched_start_time_proc = ic.StringByIndex(slotindex_late_sched_start_time_proc)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_late_sched_start_time_proc) = value
    End Set
End Property


Public Property late_sched_start_date_teard() As Date
    Get
            late_sched_start_date_teard = ic.DateByIndex(slotindex_late_sched_start_date_teard)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_late_sched_start_date_teard) = value
    End Set
End Property


Public Property late_sched_start_time_teard() As String
    Get
            late_sched_start_time_teard = ic.StringByIndex(slotindex_late_sched_start_time_teard)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_late_sched_start_time_teard) = value
    End Set
End Property


Public Property late_sched_fin_date_exec() As Date
    Get
            late_sched_fin_date_exec = ic.DateByIndex(slotindex_late_sched_fin_date_exec)
    End Get
    Set(value As Date)
            ic.DateByIndex(slotindex_late_sched_fin_date_exec) = value
    End Set
End Property


''' <summary>
''' Last pair of the late_ block; it matches earl_sched_fin_time_exec in type and access.
''' </summary>
Public Property late_sched_fin_time_exec() As String
    Get
            late_sched_fin_time_exec = ic.StringByIndex(slotindex_late_sched_fin_time_exec)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_late_sched_fin_time_exec) = value
    End Set
End Property


Public Property work_center() As String
    Get
            work_center = ic.StringByIndex(slotindex_work_center)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_work_center) = value
    End Set
End Property


Public Property work_center_text() As String
    Get
            work_center_text = ic.StringByIndex(slotindex_work_center_text)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_work_center_text) = value
    End Set
End Property


Public Property system_status() As String
    Get
            system_status = ic.StringByIndex(slotindex_system_status)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_system_status) = value
    End Set
End Property


''' <summary>
''' suboperation is typed String here and is read and written like the other text slots.
''' </summary>
Public Property suboperation() As String
    Get
            suboperation = ic.StringByIndex(slotindex_suboperation)
    End Get
    Set(value As String)
            ic.StringByIndex(slotindex_suboperation) = value
    End Set
End Property


''' <summary>
''' This is the only property in the class typed as an object. Option Strict Off allows implicit
''' narrowing conversions, which lets the getter assign the accessor's result to a tj02t without
''' CType. A type mismatch would then show up at run time rather than at compile time.
''' </summary>
Public Property statustext() As tj02t
    Get
            statustext = ic.ObjectByIndex(slotindex_statustext)
    End Get
    Set(value As tj02t)
            ic.ObjectByIndex(slotindex_statustext) = value
    End Set
End Property


''' <summary>
''' Returns a new S10_Slots_bapi_order_operation1 on every call, built from this instance's ic.
''' Nothing is cached, so two calls give two separate wrapper objects.
''' </summary>
Public Function Slot() As S10_Slots_bapi_order_operation1
    Slot = New S10_Slots_bapi_order_operation1(ic)
End Function


End Class

''' <summary>
''' Exposes each slot of an object as an NormeLor.Slot instead of its value. It has no indexes of its
''' own and reads the shared ones of S10_bapi_order_operation1. That class's Initialize_slotindex
''' must have run first, or every property here asks for slot index 0.
''' </summary>
Public Class S10_Slots_bapi_order_operation1
    ''' <summary>
    ''' This field is Public and writable, so callers can replace ic after construction. Each
    ''' property reads the field when it is called and uses whatever it holds at that moment.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores myic without checking it. If it is Nothing, construction succeeds, and the first
    ''' property access fails with a NullReferenceException.
    ''' </summary>
    Public Sub New(byval myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
''' <summary>
''' Each property here is read-only and returns the Slot rather than the value; the wrapper has no
''' setters. Every call does a fresh SlotByIndex lookup with the index shared from the main class.
''' </summary>
Public ReadOnly Property routing_no() As NormeLor.Slot
    Get
            routing_no = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_routing_no)
    End Get
End Property


Public ReadOnly Property counter() As NormeLor.Slot
    Get
            counter = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_counter)
    End Get
End Property


Public ReadOnly Property sequence_no() As NormeLor.Slot
    Get
            sequence_no = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_sequence_no)
    End Get
End Property


Public ReadOnly Property conf_no() As NormeLor.Slot
    Get
            conf_no = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_conf_no)
    End Get
End Property


Public ReadOnly Property conf_cnt() As NormeLor.Slot
    Get
            conf_cnt = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_conf_cnt)
    End Get
End Property


Public ReadOnly Property purchase_req_no() As NormeLor.Slot
    Get
            purchase_req_no = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_purchase_req_no)
    End Get
End Property


Public ReadOnly Property purchase_req_item() As NormeLor.Slot
    Get
            purchase_req_item = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_purchase_req_item)
    End Get
End Property


Public ReadOnly Property group_counter() As NormeLor.Slot
    Get
            group_counter = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_group_counter)
    End Get
End Property


Public ReadOnly Property task_list_type() As NormeLor.Slot
    Get
            task_list_type = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_task_list_type)
    End Get
End Property


Public ReadOnly Property task_list_group() As NormeLor.Slot
    Get
            task_list_group = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_task_list_group)
    End Get
End Property


Public ReadOnly Property operation_number() As NormeLor.Slot
    Get
            operation_number = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_operation_number)
    End Get
End Property


Public ReadOnly Property opr_cntrl_key() As NormeLor.Slot
    Get
            opr_cntrl_key = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_opr_cntrl_key)
    End Get
End Property


Public ReadOnly Property prod_plant() As NormeLor.Slot
    Get
            prod_plant = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_prod_plant)
    End Get
End Property


Public ReadOnly Property description() As NormeLor.Slot
    Get
            description = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_description)
    End Get
End Property


Public ReadOnly Property description2() As NormeLor.Slot
    Get
            description2 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_description2)
    End Get
End Property


Public ReadOnly Property standard_value_key() As NormeLor.Slot
    Get
            standard_value_key = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_standard_value_key)
    End Get
End Property


Public ReadOnly Property activity_type_1() As NormeLor.Slot
    Get
            activity_type_1 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_1)
    End Get
End Property


Public ReadOnly Property activity_type_2() As NormeLor.Slot
    Get
            activity_type_2 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_2)
    End Get
End Property


Public ReadOnly Property activity_type_3() As NormeLor.Slot
    Get
            activity_type_3 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_3)
    End Get
End Property


Public ReadOnly Property activity_type_4() As NormeLor.Slot
    Get
            activity_type_4 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_4)
    End Get
End Property


Public ReadOnly Property activity_type_5() As NormeLor.Slot
    Get
            activity_type_5 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_5)
    End Get
End Property


Public ReadOnly Property activity_type_6() As NormeLor.Slot
    Get
            activity_type_6 = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_activity_type_6)
    End Get
End Property


Public ReadOnly Property unit() As NormeLor.Slot
    Get
            unit = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_unit)
    End Get
End Property


Public ReadOnly Property unit_iso() As NormeLor.Slot
    Get
            unit_iso = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_unit_iso)
    End Get
End Property


''' <summary>
''' quantity comes back as the same Slot type as the string slots, so the Decimal typing of the main
''' class does not carry over here.
''' </summary>
Public ReadOnly Property quantity() As NormeLor.Slot
    Get
            quantity = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_quantity)
    End Get
End Property


Public ReadOnly Property scrap() As NormeLor.Slot
    Get
            scrap = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_scrap)
    End Get
End Property


''' <summary>
''' Date slots also come back as a plain Slot, so the Date and String split in the schedule pairs
''' cannot be seen through this wrapper.
''' </summary>
Public ReadOnly Property earl_sched_start_date_exec() As NormeLor.Slot
    Get
            earl_sched_start_date_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_date_exec)
    End Get
End Property


Public ReadOnly Property earl_sched_start_time_exec() As NormeLor.Slot
    Get
            earl_sched_start_time_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_time_exec)
    End Get
End Property


Public ReadOnly Property earl_sched_start_date_proc() As NormeLor.Slot
    Get
            earl_sched_start_date_proc = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_date_proc)
    End Get
End Property


Public ReadOnly Property earl_sched_start_time_proc() As NormeLor.Slot
    Get
            earl_sched_start_time_proc = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_time_proc)
    End Get
End Property


Public ReadOnly Property earl_sched_start_date_teard() As NormeLor.Slot
    Get
            earl_sched_start_date_teard = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_date_teard)
    End Get
End Property


Public ReadOnly Property earl_sched_start_time_teard() As NormeLor.Slot
    Get
            earl_sched_start_time_teard = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_start_time_teard)
    End Get
End Property


Public ReadOnly Property earl_sched_fin_date_exec() As NormeLor.Slot
    Get
            earl_sched_fin_date_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_fin_date_exec)
    End Get
End Property


Public ReadOnly Property earl_sched_fin_time_exec() As NormeLor.Slot
    Get
            earl_sched_fin_time_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_earl_sched_fin_time_exec)
    End Get
End Property


Public ReadOnly Property late_sched_start_date_exec() As NormeLor.Slot
    Get
            late_sched_start_date_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_date_exec)
    End Get
End Property


Public ReadOnly Property late_sched_start_time_exec() As NormeLor.Slot
    Get
            late_sched_start_time_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_time_exec)
    End Get
End Property


Public ReadOnly Property late_sched_start_date_proc() As NormeLor.Slot
    Get
            late_sched_start_date_proc = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_date_proc)
    End Get
End Property


Public ReadOnly Property late_sched_start_time_proc() As NormeLor.Slot
    Get
            late_sched_start_time_proc = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_time_proc)
    End Get
End Property


Public ReadOnly Property late_sched_start_date_teard() As NormeLor.Slot
    Get
            late_sched_start_date_teard = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_date_teard)
    End Get
End Property


Public ReadOnly Property late_sched_start_time_teard() As NormeLor.Slot
    Get
            late_sched_start_time_teard = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_start_time_teard)
    End Get
End Property


Public ReadOnly Property late_sched_fin_date_exec() As NormeLor.Slot
    Get
            late_sched_fin_date_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_fin_date_exec)
    End Get
End Property


Public ReadOnly Property late_sched_fin_time_exec() As NormeLor.Slot
    Get
            late_sched_fin_time_exec = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_late_sched_fin_time_exec)
    End Get
End Property


''' <summary>
''' work_center and work_center_text are reached by their own indexes here too, so each Slot
''' reflects only its own value.
''' </summary>
Public ReadOnly Property work_center() As NormeLor.Slot
    Get
            work_center = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_work_center)
    End Get
End Property


Public ReadOnly Property work_center_text() As NormeLor.Slot
    Get
            work_center_text = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_work_center_text)
    End Get
End Property


Public ReadOnly Property system_status() As NormeLor.Slot
    Get
            system_status = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_system_status)
    End Get
End Property


Public ReadOnly Property suboperation() As NormeLor.Slot
    Get
            suboperation = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_suboperation)
    End Get
End Property


''' <summary>
''' statustext also comes back as a Slot, not as a tj02t, so no conversion to tj02t happens on this
''' path.
''' </summary>
Public ReadOnly Property statustext() As NormeLor.Slot
    Get
            statustext = ic.SlotByIndex(S10_bapi_order_operation1.slotindex_statustext)
    End Get
End Property


End Class
