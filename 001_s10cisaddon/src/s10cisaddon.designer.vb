Option Strict Off
Imports NormeLor
Public Class S10_bapiret
Inherits Any
Sub New()
    Me.S10classname = "bapiret"
End Sub
Friend Shared slotindex_type As Integer
Friend Shared slotindex_id As Integer
Friend Shared slotindex_number As Integer
Friend Shared slotindex_message As Integer
Friend Shared slotindex_log_no As Integer
Friend Shared slotindex_log_msg_no As Integer
Friend Shared slotindex_message_v1 As Integer
Friend Shared slotindex_message_v2 As Integer
Friend Shared slotindex_message_v3 As Integer
Friend Shared slotindex_message_v4 As Integer
Friend Shared slotindex_parameter As Integer
Friend Shared slotindex_row As Integer
Friend Shared slotindex_field As Integer
Friend Shared slotindex_system As Integer
Sub Initialize_slotindex()
    slotindex_type = ic.IndexByName("type")
    slotindex_id = ic.IndexByName("id")
    slotindex_number = ic.IndexByName("number")
    slotindex_message = ic.IndexByName("message")
    slotindex_log_no = ic.IndexByName("log_no")
    slotindex_log_msg_no = ic.IndexByName("log_msg_no")
    slotindex_message_v1 = ic.IndexByName("message_v1")
    slotindex_message_v2 = ic.IndexByName("message_v2")
    slotindex_message_v3 = ic.IndexByName("message_v3")
    slotindex_message_v4 = ic.IndexByName("message_v4")
    slotindex_parameter = ic.IndexByName("parameter")
    slotindex_row = ic.IndexByName("row")
    slotindex_field = ic.IndexByName("field")
    slotindex_system = ic.IndexByName("system")
End Sub
' type As String
Public Property type() As String
    Get
        Return ic.StringByIndex(slotindex_type)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_type) = value
    End Set
End Property
' id As String
Public Property id() As String
    Get
        Return ic.StringByIndex(slotindex_id)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_id) = value
    End Set
End Property
' number As String
Public Property number() As String
    Get
        Return ic.StringByIndex(slotindex_number)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_number) = value
    End Set
End Property
' message As String
Public Property message() As String
    Get
        Return ic.StringByIndex(slotindex_message)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_message) = value
    End Set
End Property
' log_no As String
Public Property log_no() As String
    Get
        Return ic.StringByIndex(slotindex_log_no)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_log_no) = value
    End Set
End Property
' log_msg_no As String
Public Property log_msg_no() As String
    Get
        Return ic.StringByIndex(slotindex_log_msg_no)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_log_msg_no) = value
    End Set
End Property
' message_v1 As String
Public Property message_v1() As String
    Get
        Return ic.StringByIndex(slotindex_message_v1)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_message_v1) = value
    End Set
End Property
' message_v2 As String
Public Property message_v2() As String
    Get
        Return ic.StringByIndex(slotindex_message_v2)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_message_v2) = value
    End Set
End Property
' message_v3 As String
Public Property message_v3() As String
    Get
        Return ic.StringByIndex(slotindex_message_v3)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_message_v3) = value
    End Set
End Property
' message_v4 As String
Public Property message_v4() As String
    Get
        Return ic.StringByIndex(slotindex_message_v4)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_message_v4) = value
    End Set
End Property
' parameter As String
Public Property parameter() As String
    Get
        Return ic.StringByIndex(slotindex_parameter)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_parameter) = value
    End Set
End Property
' row As String
Public Property row() As String
    Get
        Return ic.StringByIndex(slotindex_row)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_row) = value
    End Set
End Property
' field As String
Public Property field() As String
    Get
        Return ic.StringByIndex(slotindex_field)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_field) = value
    End Set
End Property
' system As String
Public Property system() As String
    Get
        Return ic.StringByIndex(slotindex_system)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_system) = value
    End Set
End Property
#Region "Slot"
Public Function Slot() As S10_Slots_bapiret
    Return New S10_Slots_bapiret(ic)
End Function
#End Region
End Class

Public Class S10_Slots_bapiret
Public ic As SmaragdObject
Sub New(ByVal myic As SmaragdObject)
    ic = myic
End Sub
' type As String
Public ReadOnly Property type() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_type)
    End Get
End Property
' id As String
Public ReadOnly Property id() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_id)
    End Get
End Property
' number As String
Public ReadOnly Property number() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_number)
    End Get
End Property
' message As String
Public ReadOnly Property message() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_message)
    End Get
End Property
' log_no As String
Public ReadOnly Property log_no() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_log_no)
    End Get
End Property
' log_msg_no As String
Public ReadOnly Property log_msg_no() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_log_msg_no)
    End Get
End Property
' message_v1 As String
Public ReadOnly Property message_v1() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_message_v1)
    End Get
End Property
' message_v2 As String
Public ReadOnly Property message_v2() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_message_v2)
    End Get
End Property
' message_v3 As String
Public ReadOnly Property message_v3() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_message_v3)
    End Get
End Property
' message_v4 As String
Public ReadOnly Property message_v4() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_message_v4)
    End Get
End Property
' parameter As String
Public ReadOnly Property parameter() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_parameter)
    End Get
End Property
' row As String
Public ReadOnly Property row() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_row)
    End Get
End Property
' field As String
Public ReadOnly Property field() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_field)
    End Get
End Property
' system As String
Public ReadOnly Property system() As Slot
    Get
        Return ic.SlotByIndex(S10_bapiret.slotindex_system)
    End Get
End Property
End Class

Public Class S10_rfc_bapi_prodord_get_detail
Inherits Any
Sub New()
    Me.S10classname = "rfc_bapi_prodord_get_detail"
End Sub
Friend Shared slotindex_collective_order As Integer
Friend Shared slotindex_number As Integer
Friend Shared slotindex_order_objects As Integer
Friend Shared slotindex_return As Integer
Friend Shared slotindex_component As Integer
Friend Shared slotindex_header As Integer
Friend Shared slotindex_operation As Integer
Sub Initialize_slotindex()
    slotindex_collective_order = ic.IndexByName("collective_order")
    slotindex_number = ic.IndexByName("number")
    slotindex_order_objects = ic.IndexByName("order_objects")
    slotindex_return = ic.IndexByName("return")
    slotindex_component = ic.IndexByName("component")
    slotindex_header = ic.IndexByName("header")
    slotindex_operation = ic.IndexByName("operation")
End Sub
' collective_order As String
Public Property collective_order() As String
    Get
        Return ic.StringByIndex(slotindex_collective_order)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_collective_order) = value
    End Set
End Property
' number As String
Public Property number() As String
    Get
        Return ic.StringByIndex(slotindex_number)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_number) = value
    End Set
End Property
' order_objects As bapi_pp_order_objects
Public Property order_objects() As bapi_pp_order_objects
    Get
        Return ic.ObjectByIndex(slotindex_order_objects)
    End Get
    Set(ByVal value As bapi_pp_order_objects)
        ic.ObjectByIndex(slotindex_order_objects) = value
    End Set
End Property
' return As bapiret
Public Property [return]() As bapiret
    Get
        Return ic.ObjectByIndex(slotindex_return)
    End Get
    Set(ByVal value As bapiret)
        ic.ObjectByIndex(slotindex_return) = value
    End Set
End Property
' component(0..) As rfc_bapi_prodordpost_get_detail_component
Public ReadOnly Property component() As Folder
    Get
        Return ic.FolderByIndex(slotindex_component)
    End Get
End Property
' header(0..) As bapi_pp_order_header
Public ReadOnly Property header() As Folder
    Get
        Return ic.FolderByIndex(slotindex_header)
    End Get
End Property
' operation(0..) As rfc_bapi_prodordr_post_get_detail_oper
Public ReadOnly Property operation() As Folder
    Get
        Return ic.FolderByIndex(slotindex_operation)
    End Get
End Property
#Region "Slot"
Public Function Slot() As S10_Slots_rfc_bapi_prodord_get_detail
    Return New S10_Slots_rfc_bapi_prodord_get_detail(ic)
End Function
#End Region
End Class

Public Class S10_Slots_rfc_bapi_prodord_get_detail
Public ic As SmaragdObject
Sub New(ByVal myic As SmaragdObject)
    ic = myic
End Sub
' collective_order As String
Public ReadOnly Property collective_order() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_collective_order)
    End Get
End Property
' number As String
Public ReadOnly Property number() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_number)
    End Get
End Property
' order_objects As bapi_pp_order_objects
Public ReadOnly Property order_objects() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_order_objects)
    End Get
End Property
' return As bapiret
Public ReadOnly Property [return]() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_return)
    End Get
End Property
' component(0..) As rfc_bapi_prodordpost_get_detail_component
Public ReadOnly Property component() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_component)
    End Get
End Property
' header(0..) As bapi_pp_order_header
Public ReadOnly Property header() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_header)
    End Get
End Property
' operation(0..) As rfc_bapi_prodordr_post_get_detail_oper
Public ReadOnly Property operation() As Slot
    Get
        Return ic.SlotByIndex(S10_rfc_bapi_prodord_get_detail.slotindex_operation)
    End Get
End Property
End Class

Public Class S10_tj02t
Inherits Any
Sub New()
    Me.S10classname = "tj02t"
End Sub
Friend Shared slotindex_istat As Integer
Friend Shared slotindex_spras As Integer
Friend Shared slotindex_txt04 As Integer
Friend Shared slotindex_txt30 As Integer
Sub Initialize_slotindex()
    slotindex_istat = ic.IndexByName("istat")
    slotindex_spras = ic.IndexByName("spras")
    slotindex_txt04 = ic.IndexByName("txt04")
    slotindex_txt30 = ic.IndexByName("txt30")
End Sub
' istat As String
Public Property istat() As String
    Get
        Return ic.StringByIndex(slotindex_istat)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_istat) = value
    End Set
End Property
' spras As String
Public Property spras() As String
    Get
        Return ic.StringByIndex(slotindex_spras)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_spras) = value
    End Set
End Property
' txt04 As String
Public Property txt04() As String
    Get
        Return ic.StringByIndex(slotindex_txt04)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_txt04) = value
    End Set
End Property
' txt30 As String
Public Property txt30() As String
    Get
        Return ic.StringByIndex(slotindex_txt30)
    End Get
    Set(ByVal value As String)
        ic.StringByIndex(slotindex_txt30) = value
    End Set
End Property
#Region "Slot"
Public Function Slot() As S10_Slots_tj02t
    Return New S10_Slots_tj02t(ic)
End Function
#End Region
End Class

Public Class S10_Slots_tj02t
Public ic As SmaragdObject
Sub New(ByVal myic As SmaragdObject)
    ic = myic
End Sub
' istat As String
Public ReadOnly Property istat() As Slot
    Get
        Return ic.SlotByIndex(S10_tj02t.slotindex_istat)
    End Get
End Property
' spras As String
Public ReadOnly Property spras() As Slot
    Get
        Return ic.SlotByIndex(S10_tj02t.slotindex_spras)
    End Get
End Property
' txt04 As String
Public ReadOnly Property txt04() As Slot
    Get
        Return ic.SlotByIndex(S10_tj02t.slotindex_txt04)
    End Get
End Property
' txt30 As String
Public ReadOnly Property txt30() As Slot
    Get
        Return ic.SlotByIndex(S10_tj02t.slotindex_txt30)
    End Get
End Property
End Class
