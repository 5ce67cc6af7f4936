' Gives typed access, by name, to the slots of a class whose inherited S10classname is set to
' "remoteservice". Initialize_slotindex resolves each slot name to an integer index once and
' caches it in a shared field. After that, every property reads or writes its slot through that
' cached index and does not look the name up again. Folder slots are exposed read-only, while
' string, date, boolean, integer and object slots can be read and written. Because the cached
' indexes are shared and start at zero, Initialize_slotindex has to run before any property is
' used, and Slot hands out a separate wrapper built over the same ic.
Imports NormeLor

''' <summary>
''' The class keeps no slot values in its own fields. Every property forwards to an ic call with a
''' shared cached index, so what a property returns depends entirely on what that call yields for
''' that index.
''' </summary>
Public Class S10_remoteservice
    Inherits Any
    ''' <summary>
    ''' Sets only the inherited class name and does not call Initialize_slotindex, so constructing
    ''' an instance leaves the shared indexes unchanged; they stay at zero until some instance runs
    ''' the initializer.
    ''' </summary>
    Public Sub New()
        MyBase.S10classname = "remoteservice"
    End Sub

    ''' <summary>
    ''' Shared, so one value serves every instance of the class. Like every slotindex field below,
    ''' it holds Integer's default of 0 until Initialize_slotindex assigns it, and any property used
    ''' before then passes index 0.
    ''' </summary>
    Friend Shared slotindex_para As Integer
    Friend Shared slotindex_t01 As Integer
    Friend Shared slotindex_t02 As Integer
    ''' <summary>
    ''' t02search, t02addops, t02del, t02upd and t02new each get their own index, separate from t02
    ''' and from each other, so a write to one of them touches none of the others in this class.
    ''' </summary>
    Friend Shared slotindex_t02search As Integer
    Friend Shared slotindex_t02addops As Integer
    Friend Shared slotindex_t02del As Integer
    Friend Shared slotindex_t02upd As Integer
    Friend Shared slotindex_t02new As Integer
    ''' <summary>
    ''' t03 and t05 have cached indexes, but no t04 appears among these fields, so there is no
    ''' property for that name here.
    ''' </summary>
    Friend Shared slotindex_t03 As Integer
    ''' <summary>
    ''' The object-typed slots (para, userpara, myoperation, mysearch, myuser) are cached the same
    ''' way as the folder and string slots; the index alone carries no type, and the property that
    ''' reads it decides which ByIndex call is made.
    ''' </summary>
    Friend Shared slotindex_userpara As Integer
    Friend Shared slotindex_t05 As Integer
    Friend Shared slotindex_myoperation As Integer
    Friend Shared slotindex_t06 As Integer
    Friend Shared slotindex_t07 As Integer
    ''' <summary>
    ''' t07auart is a string slot with its own index, separate from the t07 folder slot, so changing
    ''' it leaves t07 untouched.
    ''' </summary>
    Friend Shared slotindex_t07auart As Integer
    Friend Shared slotindex_t09 As Integer
    ''' <summary>
    ''' t09del, t09upd and t09new mirror the t02 variants: each is a distinct index from t09 and
    ''' from the others.
    ''' </summary>
    Friend Shared slotindex_t09del As Integer
    Friend Shared slotindex_t09upd As Integer
    Friend Shared slotindex_t09new As Integer
    Friend Shared slotindex_t10 As Integer
    Friend Shared slotindex_t12 As Integer
    Friend Shared slotindex_mysearch As Integer
    Friend Shared slotindex_myworkplace As Integer
    Friend Shared slotindex_myaufnr As Integer
    Friend Shared slotindex_myvornr As Integer
    ''' <summary>
    ''' operationsdb and operations are separate indexes. Nothing in this class copies between them,
    ''' so keeping the two folders consistent is up to the calling code.
    ''' </summary>
    Friend Shared slotindex_operationsdb As Integer
    Friend Shared slotindex_operations As Integer
    Friend Shared slotindex_opsinterval As Integer
    Friend Shared slotindex_operations_sort As Integer
    Friend Shared slotindex_operations_status As Integer
    ''' <summary>
    ''' Each dropdown field has its own index, apart from the matching value field just above it, so
    ''' the two strings are stored independently.
    ''' </summary>
    Friend Shared slotindex_dropdown_operations_status As Integer
    Friend Shared slotindex_selected_operation_aplzl As Integer
    Friend Shared slotindex_selected_operation_number As Integer
    Friend Shared slotindex_absences As Integer
    Friend Shared slotindex_absencesinp As Integer
    ''' <summary>
    ''' absences, absencesinp and absencessplit are three separate folder slots. Moving data from
    ''' one to another happens outside this class.
    ''' </summary>
    Friend Shared slotindex_absencessplit As Integer
    Friend Shared slotindex_absinterval As Integer
    Friend Shared slotindex_absences_sort As Integer
    Friend Shared slotindex_absences_report_html As Integer
    Friend Shared slotindex_dropdown_lstarabs As Integer
    Friend Shared slotindex_all_lstar As Integer
    Friend Shared slotindex_listinterval As Integer
    Friend Shared slotindex_listdate1 As Integer
    Friend Shared slotindex_listdate2 As Integer
    ''' <summary>
    ''' The ymd strings are slots of their own, separate from the Date slots listdate1 and
    ''' listdate2, and nothing here derives one from the other.
    ''' </summary>
    Friend Shared slotindex_listdate1ymd As Integer
    Friend Shared slotindex_listdate2ymd As Integer
    Friend Shared slotindex_listdate_from As Integer
    Friend Shared slotindex_listdate_to As Integer
    Friend Shared slotindex_subtotals As Integer
    Friend Shared slotindex_listpart As Integer
    Friend Shared slotindex_listpartex As Integer
    Friend Shared slotindex_confirmations As Integer
    Friend Shared slotindex_confirmationsdb As Integer
    Friend Shared slotindex_confirmations_sort As Integer
    Friend Shared slotindex_confirmations_learr As Integer
    Friend Shared slotindex_dropdown_confirmations_learr As Integer
    Friend Shared slotindex_movements As Integer
    Friend Shared slotindex_movementsdb As Integer
    Friend Shared slotindex_movements_sort As Integer
    Friend Shared slotindex_movements_matnr As Integer
    Friend Shared slotindex_dropdown_movements_matnr As Integer
    Friend Shared slotindex_movements_wempf As Integer
    Friend Shared slotindex_dropdown_movements_wempf As Integer
    Friend Shared slotindex_movements_bwart As Integer
    Friend Shared slotindex_dropdown_movements_bwart As Integer
    Friend Shared slotindex_movements_lgort As Integer
    Friend Shared slotindex_dropdown_movements_lgort As Integer
    Friend Shared slotindex_reservations As Integer
    Friend Shared slotindex_reservationsdb As Integer
    Friend Shared slotindex_reservations_sort As Integer
    Friend Shared slotindex_reservations_matnr As Integer
    Friend Shared slotindex_dropdown_reservations_matnr As Integer
    Friend Shared slotindex_requisitions As Integer
    Friend Shared slotindex_requisitionsdb As Integer
    Friend Shared slotindex_requisitions_sort As Integer
    Friend Shared slotindex_requisitions_matnr As Integer
    Friend Shared slotindex_dropdown_requisitions_matnr As Integer
    Friend Shared slotindex_requisitions_selstatus As Integer
    Friend Shared slotindex_changelevel As Integer
    Friend Shared slotindex_myuser As Integer
    ''' <summary>
    ''' The temp folders for t02 and t09 have their own indexes, so anything placed there stays
    ''' apart from t02 and t09 themselves.
    ''' </summary>
    Friend Shared slotindex_t02temp As Integer
    Friend Shared slotindex_t09temp As Integer
    ''' <summary>
    ''' Each of rfc_input, rfc_output, rfc_input2, rfc_output2 and rfcmessages is a separate folder
    ''' index; this class does nothing to move data between inputs and outputs.
    ''' </summary>
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_rfc_input2 As Integer
    Friend Shared slotindex_rfc_output2 As Integer
    Friend Shared slotindex_rfcmessages As Integer

    ''' <summary>
    ''' Makes one IndexByName call per field and stores each result in the shared field that the
    ''' matching property reads. It is an instance method that writes shared state, so calling it
    ''' from any instance replaces the indexes every instance sees, and nothing here prevents it
    ''' from running twice or not at all. Each name string equals its field name without the
    ''' slotindex_ prefix, so a new or renamed slot needs a field, a line here and a property, kept
    ''' in step by hand.
    ''' </summary>
    Sub Initialize_slotindex()
        ' Each result is stored without any check, so whatever IndexByName returns for a name is
        ' exactly the index the matching property later passes on.
        slotindex_para = ic.IndexByName("para")
        slotindex_t01 = ic.IndexByName("t01")
        slotindex_t02 = ic.IndexByName("t02")
        slotindex_t02search = ic.IndexByName("t02search")
        slotindex_t02addops = ic.IndexByName("t02addops")
        slotindex_t02del = ic.IndexByName("t02del")
        slotindex_t02upd = ic.IndexByName("t02upd")
        slotindex_t02new = ic.IndexByName("t02new")
        slotindex_t03 = ic.IndexByName("t03")
        slotindex_userpara = ic.IndexByName("userpara")
        slotindex_t05 = ic.IndexByName("t05")
        slotindex_myoperation = ic.IndexByName("myoperation")
        slotindex_t06 = ic.IndexByName("t06")
        slotindex_t07 = ic.IndexByName("t07")
        slotindex_t07auart = ic.IndexByName("t07auart")
        slotindex_t09 = ic.IndexByName("t09")
        slotindex_t09del = ic.IndexByName("t09del")
        slotindex_t09upd = ic.IndexByName("t09upd")
        slotindex_t09new = ic.IndexByName("t09new")
        slotindex_t10 = ic.IndexByName("t10")
        slotindex_t12 = ic.IndexByName("t12")
        slotindex_mysearch = ic.IndexByName("mysearch")
        slotindex_myworkplace = ic.IndexByName("myworkplace")
        slotindex_myaufnr = ic.IndexByName("myaufnr")
        slotindex_myvornr = ic.IndexByName("myvornr")
        slotindex_operationsdb = ic.IndexByName("operationsdb")
        slotindex_operations = ic.IndexByName("operations")
        slotindex_opsinterval = ic.IndexByName("opsinterval")
        slotindex_operations_sort = ic.IndexByName("operations_sort")
        slotindex_operations_status = ic.IndexByName("operations_status")
        slotindex_dropdown_operations_status = ic.IndexByName("dropdown_operations_status")
        slotindex_selected_operation_aplzl = ic.IndexByName("selected_operation_aplzl")
        slotindex_selected_operation_number = ic.IndexByName("selected_operation_number")
        slotindex_absences = ic.IndexByName("absences")
        slotindex_absencesinp = ic.IndexByName("absencesinp")
        slotindex_absencessplit = ic.IndexByName("absencessplit")
        slotindex_absinterval = ic.IndexByName("absinterval")
        slotindex_absences_sort = ic.IndexByName("absences_sort")
        slotindex_absences_report_html = ic.IndexByName("absences_report_html")
        slotindex_dropdown_lstarabs = ic.IndexByName("dropdown_lstarabs")
        slotindex_all_lstar = ic.IndexByName("all_lstar")
        slotindex_listinterval = ic.IndexByName("listinterval")
        ' listdate1 and listdate1ymd are looked up as separate names, so the Date and its string
        ' form live in two slots that these lines never link.
        slotindex_listdate1 = ic.IndexByName("listdate1")
        slotindex_listdate2 = ic.IndexByName("listdate2")
        slotindex_listdate1ymd = ic.IndexByName("listdate1ymd")
        slotindex_listdate2ymd = ic.IndexByName("listdate2ymd")
        slotindex_listdate_from = ic.IndexByName("listdate_from")
        slotindex_listdate_to = ic.IndexByName("listdate_to")
        slotindex_subtotals = ic.IndexByName("subtotals")
        slotindex_listpart = ic.IndexByName("listpart")
        slotindex_listpartex = ic.IndexByName("listpartex")
        slotindex_confirmations = ic.IndexByName("confirmations")
        slotindex_confirmationsdb = ic.IndexByName("confirmationsdb")
        slotindex_confirmations_sort = ic.IndexByName("confirmations_sort")
        slotindex_confirmations_learr = ic.IndexByName("confirmations_learr")
        slotindex_dropdown_confirmations_learr = ic.IndexByName("dropdown_confirmations_learr")
        slotindex_movements = ic.IndexByName("movements")
        slotindex_movementsdb = ic.IndexByName("movementsdb")
        slotindex_movements_sort = ic.IndexByName("movements_sort")
        slotindex_movements_matnr = ic.IndexByName("movements_matnr")
        slotindex_dropdown_movements_matnr = ic.IndexByName("dropdown_movements_matnr")
        slotindex_movements_wempf = ic.IndexByName("movements_wempf")
        slotindex_dropdown_movements_wempf = ic.IndexByName("dropdown_movements_wempf")
        slotindex_movements_bwart = ic.IndexByName("movements_bwart")
        slotindex_dropdown_movements_bwart = ic.IndexByName("dropdown_movements_bwart")
        slotindex_movements_lgort = ic.IndexByName("movements_lgort")
        slotindex_dropdown_movements_lgort = ic.IndexByName("dropdown_movements_lgort")
        slotindex_reservations = ic.IndexByName("reservations")
        slotindex_reservationsdb = ic.IndexByName("reservationsdb")
        slotindex_reservations_sort = ic.IndexByName("reservations_sort")
        slotindex_reservations_matnr = ic.IndexByName("reservations_matnr")
        slotindex_dropdown_reservations_matnr = ic.IndexByName("dropdown_reservations_matnr")
        slotindex_requisitions = ic.IndexByName("requisitions")
        slotindex_requisitionsdb = ic.IndexByName("requisitionsdb")
        slotindex_requisitions_sort = ic.IndexByName("requisitions_sort")
        slotindex_requisitions_matnr = ic.IndexByName("requisitions_matnr")
        slotindex_dropdown_requisitions_matnr = ic.IndexByName("dropdown_requisitions_matnr")
        slotindex_requisitions_selstatus = ic.IndexByName("requisitions_selstatus")
        ' changelevel is resolved like the rest; its property later goes through IntegerByIndex,
        ' so it is the property, not this lookup, that fixes how the slot is read.
        slotindex_changelevel = ic.IndexByName("changelevel")
        slotindex_myuser = ic.IndexByName("myuser")
        slotindex_t02temp = ic.IndexByName("t02temp")
        slotindex_t09temp = ic.IndexByName("t09temp")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_rfc_input2 = ic.IndexByName("rfc_input2")
        slotindex_rfc_output2 = ic.IndexByName("rfc_output2")
        ' rfcmessages is the last lookup. A property defined further down but missing a line in
        ' this method would keep index 0.
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
    End Sub

    ''' <summary>
    ''' The getter returns what ObjectByIndex gives for slotindex_para as an rs00, and the setter
    ''' passes the given value straight through with no null check either way.
    ''' </summary>
    Public Property para As rs00
        Get
            Return ic.ObjectByIndex(slotindex_para)
        End Get
        Set(value As rs00)
            ic.ObjectByIndex(slotindex_para) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, with no setter, so callers change the t01 folder through the returned object
    ''' rather than replacing it. Each read repeats the FolderByIndex call instead of caching the
    ''' result here.
    ''' </summary>
    Public ReadOnly Property t01 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t01)
        End Get
    End Property

    ''' <summary>
    ''' Same read-only pattern as t01, using the index cached for t02 alone, not those of its
    ''' search, add, delete, update, new or temp variants.
    ''' </summary>
    Public ReadOnly Property t02 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02)
        End Get
    End Property

    Public ReadOnly Property t02search As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02search)
        End Get
    End Property

    Public ReadOnly Property t02addops As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02addops)
        End Get
    End Property

    Public ReadOnly Property t02del As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02del)
        End Get
    End Property

    Public ReadOnly Property t02upd As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02upd)
        End Get
    End Property

    Public ReadOnly Property t02new As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02new)
        End Get
    End Property

    Public ReadOnly Property t03 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t03)
        End Get
    End Property

    ''' <summary>
    ''' userpara follows the para pattern with rs04 as its declared type. Any value given to the
    ''' setter is handed on unchanged.
    ''' </summary>
    Public Property userpara As rs04
        Get
            Return ic.ObjectByIndex(slotindex_userpara)
        End Get
        Set(value As rs04)
            ic.ObjectByIndex(slotindex_userpara) = value
        End Set
    End Property

    Public ReadOnly Property t05 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t05)
        End Get
    End Property

    ''' <summary>
    ''' myoperation is an rs02 object slot; reading it twice makes two ObjectByIndex calls, one per
    ''' read.
    ''' </summary>
    Public Property myoperation As rs02
        Get
            Return ic.ObjectByIndex(slotindex_myoperation)
        End Get
        Set(value As rs02)
            ic.ObjectByIndex(slotindex_myoperation) = value
        End Set
    End Property

    Public ReadOnly Property t06 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t06)
        End Get
    End Property

    Public ReadOnly Property t07 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t07)
        End Get
    End Property

    ''' <summary>
    ''' A plain string slot. Assigning Nothing passes Nothing on, since the setter does no
    ''' conversion or trimming.
    ''' </summary>
    Public Property t07auart As String
        Get
            Return ic.StringByIndex(slotindex_t07auart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_t07auart) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only like the other folder properties. The del, upd, new and temp variants of t09 below
    ''' each read from a different index.
    ''' </summary>
    Public ReadOnly Property t09 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t09)
        End Get
    End Property

    Public ReadOnly Property t09del As Folder
        Get
            Return ic.FolderByIndex(slotindex_t09del)
        End Get
    End Property

    Public ReadOnly Property t09upd As Folder
        Get
            Return ic.FolderByIndex(slotindex_t09upd)
        End Get
    End Property

    Public ReadOnly Property t09new As Folder
        Get
            Return ic.FolderByIndex(slotindex_t09new)
        End Get
    End Property

    Public ReadOnly Property t10 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t10)
        End Get
    End Property

    Public ReadOnly Property t12 As Folder
        Get
            Return ic.FolderByIndex(slotindex_t12)
        End Get
    End Property

    ''' <summary>
    ''' mysearch stores an rs08. As with the other object slots, this property does no type check
    ''' beyond its declared signature.
    ''' </summary>
    Public Property mysearch As rs08
        Get
            Return ic.ObjectByIndex(slotindex_mysearch)
        End Get
        Set(value As rs08)
            ic.ObjectByIndex(slotindex_mysearch) = value
        End Set
    End Property

    ''' <summary>
    ''' myworkplace, myaufnr and myvornr are plain string slots. Nothing here checks format or
    ''' length, so any string, including Nothing, reaches StringByIndex as given.
    ''' </summary>
    Public Property myworkplace As String
        Get
            Return ic.StringByIndex(slotindex_myworkplace)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myworkplace) = value
        End Set
    End Property

    Public Property myaufnr As String
        Get
            Return ic.StringByIndex(slotindex_myaufnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myaufnr) = value
        End Set
    End Property

    Public Property myvornr As String
        Get
            Return ic.StringByIndex(slotindex_myvornr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvornr) = value
        End Set
    End Property

    ''' <summary>
    ''' operationsdb and the operations property below read different folder indexes, so filling one
    ''' leaves the other as it was.
    ''' </summary>
    Public ReadOnly Property operationsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_operationsdb)
        End Get
    End Property

    Public ReadOnly Property operations As Folder
        Get
            Return ic.FolderByIndex(slotindex_operations)
        End Get
    End Property

    ''' <summary>
    ''' opsinterval, operations_sort and operations_status are independent strings. Setting a sort
    ''' or status value here does not reorder or filter any folder by itself.
    ''' </summary>
    Public Property opsinterval As String
        Get
            Return ic.StringByIndex(slotindex_opsinterval)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_opsinterval) = value
        End Set
    End Property

    Public Property operations_sort As String
        Get
            Return ic.StringByIndex(slotindex_operations_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_operations_sort) = value
        End Set
    End Property

    Public Property operations_status As String
        Get
            Return ic.StringByIndex(slotindex_operations_status)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_operations_status) = value
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from operations_status, so setting the dropdown string leaves the status value
    ''' unchanged, and the reverse is also true.
    ''' </summary>
    Public Property dropdown_operations_status As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_operations_status)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_operations_status) = value
        End Set
    End Property

    ''' <summary>
    ''' selected_operation_aplzl and selected_operation_number are two separate string slots, and
    ''' nothing here sets one when the other changes.
    ''' </summary>
    Public Property selected_operation_aplzl As String
        Get
            Return ic.StringByIndex(slotindex_selected_operation_aplzl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_operation_aplzl) = value
        End Set
    End Property

    Public Property selected_operation_number As String
        Get
            Return ic.StringByIndex(slotindex_selected_operation_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_operation_number) = value
        End Set
    End Property

    ''' <summary>
    ''' absences is read-only like every folder property; absencesinp and absencessplit below read
    ''' from their own indexes.
    ''' </summary>
    Public ReadOnly Property absences As Folder
        Get
            Return ic.FolderByIndex(slotindex_absences)
        End Get
    End Property

    Public ReadOnly Property absencesinp As Folder
        Get
            Return ic.FolderByIndex(slotindex_absencesinp)
        End Get
    End Property

    Public ReadOnly Property absencessplit As Folder
        Get
            Return ic.FolderByIndex(slotindex_absencessplit)
        End Get
    End Property

    Public Property absinterval As String
        Get
            Return ic.StringByIndex(slotindex_absinterval)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_absinterval) = value
        End Set
    End Property

    Public Property absences_sort As String
        Get
            Return ic.StringByIndex(slotindex_absences_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_absences_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a string under the name absences_report_html. The property stores whatever text it is
    ''' given and neither builds nor escapes it.
    ''' </summary>
    Public Property absences_report_html As String
        Get
            Return ic.StringByIndex(slotindex_absences_report_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_absences_report_html) = value
        End Set
    End Property

    Public Property dropdown_lstarabs As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_lstarabs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_lstarabs) = value
        End Set
    End Property

    ''' <summary>
    ''' all_lstar is a folder slot, separate from the dropdown_lstarabs string just above it.
    ''' </summary>
    Public ReadOnly Property all_lstar As Folder
        Get
            Return ic.FolderByIndex(slotindex_all_lstar)
        End Get
    End Property

    Public Property listinterval As String
        Get
            Return ic.StringByIndex(slotindex_listinterval)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_listinterval) = value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type in Visual Basic, so the getter returns a copy. Assigning Nothing stores
    ''' Date's default, midnight on 1 January of year 1, not an empty value.
    ''' </summary>
    Public Property listdate1 As Date
        Get
            Return ic.DateByIndex(slotindex_listdate1)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_listdate1) = value
        End Set
    End Property

    Public Property listdate2 As Date
        Get
            Return ic.DateByIndex(slotindex_listdate2)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_listdate2) = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from listdate1: setting listdate1 to a date leaves this string unchanged, so code
    ''' that relies on both has to write both.
    ''' </summary>
    Public Property listdate1ymd As String
        Get
            Return ic.StringByIndex(slotindex_listdate1ymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_listdate1ymd) = value
        End Set
    End Property

    Public Property listdate2ymd As String
        Get
            Return ic.StringByIndex(slotindex_listdate2ymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_listdate2ymd) = value
        End Set
    End Property

    ''' <summary>
    ''' listdate_from and listdate_to are two more Date slots, independent of listdate1 and
    ''' listdate2. Nothing here enforces that from is not later than to.
    ''' </summary>
    Public Property listdate_from As Date
        Get
            Return ic.DateByIndex(slotindex_listdate_from)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_listdate_from) = value
        End Set
    End Property

    Public Property listdate_to As Date
        Get
            Return ic.DateByIndex(slotindex_listdate_to)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_listdate_to) = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean is a value type, so assigning Nothing stores False.
    ''' </summary>
    Public Property subtotals As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_subtotals)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_subtotals) = value
        End Set
    End Property

    ''' <summary>
    ''' listpart and listpartex are separate strings; writing one leaves the other untouched.
    ''' </summary>
    Public Property listpart As String
        Get
            Return ic.StringByIndex(slotindex_listpart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_listpart) = value
        End Set
    End Property

    Public Property listpartex As String
        Get
            Return ic.StringByIndex(slotindex_listpartex)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_listpartex) = value
        End Set
    End Property

    ''' <summary>
    ''' confirmations and confirmationsdb, like the operations pair, read from two different folder
    ''' indexes.
    ''' </summary>
    Public ReadOnly Property confirmations As Folder
        Get
            Return ic.FolderByIndex(slotindex_confirmations)
        End Get
    End Property

    Public ReadOnly Property confirmationsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_confirmationsdb)
        End Get
    End Property

    Public Property confirmations_sort As String
        Get
            Return ic.StringByIndex(slotindex_confirmations_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_confirmations_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' confirmations_learr and its dropdown counterpart are two independent string slots.
    ''' </summary>
    Public Property confirmations_learr As String
        Get
            Return ic.StringByIndex(slotindex_confirmations_learr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_confirmations_learr) = value
        End Set
    End Property

    Public Property dropdown_confirmations_learr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_confirmations_learr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_confirmations_learr) = value
        End Set
    End Property

    ''' <summary>
    ''' movements and movementsdb follow the same separate-folder pattern as the other db pairs.
    ''' </summary>
    Public ReadOnly Property movements As Folder
        Get
            Return ic.FolderByIndex(slotindex_movements)
        End Get
    End Property

    Public ReadOnly Property movementsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_movementsdb)
        End Get
    End Property

    Public Property movements_sort As String
        Get
            Return ic.StringByIndex(slotindex_movements_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_movements_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' Each movements filter (matnr, wempf, bwart, lgort) has a value slot and a dropdown slot; all
    ''' eight are stored independently.
    ''' </summary>
    Public Property movements_matnr As String
        Get
            Return ic.StringByIndex(slotindex_movements_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_movements_matnr) = value
        End Set
    End Property

    Public Property dropdown_movements_matnr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_movements_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_movements_matnr) = value
        End Set
    End Property

    Public Property movements_wempf As String
        Get
            Return ic.StringByIndex(slotindex_movements_wempf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_movements_wempf) = value
        End Set
    End Property

    Public Property dropdown_movements_wempf As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_movements_wempf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_movements_wempf) = value
        End Set
    End Property

    Public Property movements_bwart As String
        Get
            Return ic.StringByIndex(slotindex_movements_bwart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_movements_bwart) = value
        End Set
    End Property

    Public Property dropdown_movements_bwart As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_movements_bwart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_movements_bwart) = value
        End Set
    End Property

    Public Property movements_lgort As String
        Get
            Return ic.StringByIndex(slotindex_movements_lgort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_movements_lgort) = value
        End Set
    End Property

    Public Property dropdown_movements_lgort As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_movements_lgort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_movements_lgort) = value
        End Set
    End Property

    ''' <summary>
    ''' reservations and reservationsdb are separate read-only folder slots.
    ''' </summary>
    Public ReadOnly Property reservations As Folder
        Get
            Return ic.FolderByIndex(slotindex_reservations)
        End Get
    End Property

    Public ReadOnly Property reservationsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_reservationsdb)
        End Get
    End Property

    Public Property reservations_sort As String
        Get
            Return ic.StringByIndex(slotindex_reservations_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_reservations_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' reservations_matnr and dropdown_reservations_matnr have separate indexes, as do the
    ''' movements and requisitions pairs.
    ''' </summary>
    Public Property reservations_matnr As String
        Get
            Return ic.StringByIndex(slotindex_reservations_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_reservations_matnr) = value
        End Set
    End Property

    Public Property dropdown_reservations_matnr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_reservations_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_reservations_matnr) = value
        End Set
    End Property

    ''' <summary>
    ''' requisitions and requisitionsdb read from two different folder indexes.
    ''' </summary>
    Public ReadOnly Property requisitions As Folder
        Get
            Return ic.FolderByIndex(slotindex_requisitions)
        End Get
    End Property

    Public ReadOnly Property requisitionsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_requisitionsdb)
        End Get
    End Property

    Public Property requisitions_sort As String
        Get
            Return ic.StringByIndex(slotindex_requisitions_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_requisitions_sort) = value
        End Set
    End Property

    Public Property requisitions_matnr As String
        Get
            Return ic.StringByIndex(slotindex_requisitions_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_requisitions_matnr) = value
        End Set
    End Property

    Public Property dropdown_requisitions_matnr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_requisitions_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_requisitions_matnr) = value
        End Set
    End Property

    ''' <summary>
    ''' requisitions_selstatus has no dropdown counterpart among these properties, only its own
    ''' string slot.
    ''' </summary>
    Public Property requisitions_selstatus As String
        Get
            Return ic.StringByIndex(slotindex_requisitions_selstatus)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_requisitions_selstatus) = value
        End Set
    End Property

    ''' <summary>
    ''' Goes through IntegerByIndex. Assigning Nothing stores 0, since Integer is a value type.
    ''' </summary>
    Public Property changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' myuser holds an object of type user and is read and written through ObjectByIndex, like
    ''' para.
    ''' </summary>
    Public Property myuser As user
        Get
            Return ic.ObjectByIndex(slotindex_myuser)
        End Get
        Set(value As user)
            ic.ObjectByIndex(slotindex_myuser) = value
        End Set
    End Property

    ''' <summary>
    ''' t02temp is read-only and uses its own index, so anything placed in it stays apart from t02.
    ''' </summary>
    Public ReadOnly Property t02temp As Folder
        Get
            Return ic.FolderByIndex(slotindex_t02temp)
        End Get
    End Property

    Public ReadOnly Property t09temp As Folder
        Get
            Return ic.FolderByIndex(slotindex_t09temp)
        End Get
    End Property

    ''' <summary>
    ''' rfc_input and rfc_output are two read-only folder slots. Filling the input has no effect
    ''' here on the output.
    ''' </summary>
    Public ReadOnly Property rfc_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property

    Public ReadOnly Property rfc_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

    Public ReadOnly Property rfc_input2 As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input2)
        End Get
    End Property

    ''' <summary>
    ''' rfc_output2 pairs by name with rfc_input2, but the two share no storage in this class.
    ''' </summary>
    Public ReadOnly Property rfc_output2 As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output2)
        End Get
    End Property

    ''' <summary>
    ''' rfcmessages is the last folder slot and is read-only like the rest.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new S10_Slots_remoteservice from ic on every call, so two calls return two distinct
    ''' objects. Callers that compare with Is or keep state on the wrapper should keep one result
    ''' rather than call Slot again.
    ''' </summary>
    Public Function Slot() As S10_Slots_remoteservice
        Return New S10_Slots_remoteservice(ic)
    End Function

End Class
