''' <summary>
''' Gives named access to records whose fields are held in indexed slots of an object. Each data
''' class inherits NormeLor.Any, sets S10classname in its constructor, resolves slot names to
''' integer positions in Initialize_slotindex, and keeps those positions in Shared fields that its
''' properties use to read and write strings or dates. Each S10_Slots_ companion wraps an object and
''' returns the Slot at the same positions, reading its data class's Shared indexes; Slot() on a
''' data class builds that companion from its own ic. Because the indexes are Shared,
''' Initialize_slotindex must run once per class before any property or Slot accessor is used.
''' </summary>
Public Class S10_Slots_bapiaddr3
''' <summary>
''' Object whose slots this wrapper exposes. The constructor sets it, but it is Public, so a caller
''' can replace it later, and every property then reads from the new object.
''' </summary>
Public ic As NormeLor.SmaragdObject
''' <summary>
''' Stores the argument without checking it. A Nothing argument is not rejected here; each property
''' calls a method on ic, so the failure appears only when a property is read.
''' </summary>
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
''' <summary>
''' Returns the Slot object itself rather than its value. The position comes from S10_bapiaddr3's
''' Shared fullname index, so that class's indexes must already be resolved, or this reads whatever
''' position the field still holds.
''' </summary>
ReadOnly Property fullname As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_fullname)
End Get
End Property
''' <summary>
''' Same lookup as fullname, using the department position. Each property resolves its slot again on
''' every read, so a result reflects the object's current state.
''' </summary>
ReadOnly Property department As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_department)
End Get
End Property
''' <summary>
''' Uses the building_p position. Its neighbours floor_p and room_no_p are separate slots with
''' separate indexes, so mixing up these names addresses a different field without any error.
''' </summary>
ReadOnly Property building_p As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_building_p)
End Get
End Property
ReadOnly Property floor_p As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_floor_p)
End Get
End Property
ReadOnly Property room_no_p As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_room_no_p)
End Get
End Property
''' <summary>
''' Last accessor in this wrapper. It uses the tel1_numbr index held by S10_bapiaddr3, and like the
''' others it hands back the Slot, not a string.
''' </summary>
ReadOnly Property tel1_numbr As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapiaddr3.slotindex_tel1_numbr)
End Get
End Property
End Class

''' <summary>
''' Typed view over one record with nine string fields. It keeps no field data itself: every
''' property forwards to the inherited ic using a Shared position.
''' </summary>
Public Class S10_bapireturn
Inherits NormeLor.Any
Sub New()
' Sets the inherited S10classname to the record's name. This is the constructor's only work; slot
' positions are not resolved here, so a new instance relies on Initialize_slotindex having run.
S10classname = "bapireturn"
End Sub
''' <summary>
''' Slot positions are Shared, so one set serves every instance of this class and also
''' S10_Slots_bapireturn, which reads them through Friend access. Until Initialize_slotindex runs,
''' each one holds Integer's default of 0.
''' </summary>
Friend Shared slotindex_type As Integer

Friend Shared slotindex_code As Integer

Friend Shared slotindex_message As Integer

Friend Shared slotindex_log_no As Integer

Friend Shared slotindex_log_msg_no As Integer

Friend Shared slotindex_message_v1 As Integer

Friend Shared slotindex_message_v2 As Integer

Friend Shared slotindex_message_v3 As Integer

Friend Shared slotindex_message_v4 As Integer

''' <summary>
''' Resolves each slot name through IndexByName and stores the position. It is an instance method
''' that writes Shared fields, so a call on any one instance sets the positions for all instances,
''' and a later call overwrites them. Example: if IndexByName("message") returns 2, then message and
''' Slot().message both address position 2 from then on.
''' </summary>
Public Sub Initialize_slotindex()
' Each lookup is independent of the others, so the order of these assignments has no effect on the
' result.
slotindex_type = ic.IndexByName("type")
slotindex_code = ic.IndexByName("code")
slotindex_message = ic.IndexByName("message")
slotindex_log_no = ic.IndexByName("log_no")
slotindex_log_msg_no = ic.IndexByName("log_msg_no")
slotindex_message_v1 = ic.IndexByName("message_v1")
slotindex_message_v2 = ic.IndexByName("message_v2")
slotindex_message_v3 = ic.IndexByName("message_v3")
slotindex_message_v4 = ic.IndexByName("message_v4")
End Sub
''' <summary>
''' Both accessors go through the stored position, so each access is an indexed lookup and never a
''' search by name.
''' </summary>
Public Property type As String
Get
        Return ic.StringByIndex(slotindex_type)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_type) = value
End Set
End Property
Public Property code As String
Get
        Return ic.StringByIndex(slotindex_code)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_code) = value
End Set
End Property
''' <summary>
''' The get and set sides share one index, so a value written here is read back from the same slot.
''' </summary>
Public Property message As String
Get
        Return ic.StringByIndex(slotindex_message)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message) = value
End Set
End Property
Public Property log_no As String
Get
        Return ic.StringByIndex(slotindex_log_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_log_no) = value
End Set
End Property
Public Property log_msg_no As String
Get
        Return ic.StringByIndex(slotindex_log_msg_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_log_msg_no) = value
End Set
End Property
''' <summary>
''' message_v1 to message_v4 are four separate slots with four separate indexes. Copying a property
''' and changing only its name still leaves the old index in place.
''' </summary>
Public Property message_v1 As String
Get
        Return ic.StringByIndex(slotindex_message_v1)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v1) = value
End Set
End Property
Public Property message_v2 As String
Get
        Return ic.StringByIndex(slotindex_message_v2)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v2) = value
End Set
End Property
Public Property message_v3 As String
Get
        Return ic.StringByIndex(slotindex_message_v3)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v3) = value
End Set
End Property
Public Property message_v4 As String
Get
        Return ic.StringByIndex(slotindex_message_v4)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v4) = value
End Set
End Property
''' <summary>
''' Builds a new S10_Slots_bapireturn on every call and passes it this object's ic. Nothing is
''' cached, so two calls produce two wrapper instances.
''' </summary>
Function Slot() As S10_Slots_bapireturn
Return New S10_Slots_bapireturn(ic)
End Function
End Class

''' <summary>
''' Companion that returns Slot objects for the fields of S10_bapireturn. It reads only that class's
''' Shared indexes, so those indexes must be resolved before any of its properties are used.
''' </summary>
Public Class S10_Slots_bapireturn
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
''' <summary>
''' Uses the same position as S10_bapireturn.type, but returns the Slot rather than its string
''' value.
''' </summary>
ReadOnly Property type As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_type)
End Get
End Property
ReadOnly Property code As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_code)
End Get
End Property
ReadOnly Property message As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_message)
End Get
End Property
ReadOnly Property log_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_log_no)
End Get
End Property
ReadOnly Property log_msg_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_log_msg_no)
End Get
End Property
ReadOnly Property message_v1 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_message_v1)
End Get
End Property
ReadOnly Property message_v2 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_message_v2)
End Get
End Property
ReadOnly Property message_v3 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_message_v3)
End Get
End Property
''' <summary>
''' Last slot of the record. It uses the message_v4 index resolved in
''' S10_bapireturn.Initialize_slotindex.
''' </summary>
ReadOnly Property message_v4 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn.slotindex_message_v4)
End Get
End Property
End Class

''' <summary>
''' Same pattern as S10_bapireturn, with id and number slots and no code slot. Its Shared indexes
''' are separate fields from S10_bapireturn's, even where the names match, so this class needs its
''' own Initialize_slotindex call.
''' </summary>
Public Class S10_bapireturn1
Inherits NormeLor.Any
Sub New()
' Sets the inherited S10classname to this record's name. Slot positions still come only from
' Initialize_slotindex.
S10classname = "bapireturn1"
End Sub
''' <summary>
''' The name matches S10_bapireturn.slotindex_type, but this is a different Shared field. Resolving
''' one class leaves the other at 0.
''' </summary>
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

''' <summary>
''' Resolves ten names in the same way as S10_bapireturn. The positions are those of this object's
''' layout, so an index taken from the other class must not be reused here.
''' </summary>
Public Sub Initialize_slotindex()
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
End Sub
Public Property type As String
Get
        Return ic.StringByIndex(slotindex_type)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_type) = value
End Set
End Property
''' <summary>
''' id and number are both held as String. The value passes through unchanged, with no numeric
''' conversion here.
''' </summary>
Public Property id As String
Get
        Return ic.StringByIndex(slotindex_id)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_id) = value
End Set
End Property
Public Property number As String
Get
        Return ic.StringByIndex(slotindex_number)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_number) = value
End Set
End Property
Public Property message As String
Get
        Return ic.StringByIndex(slotindex_message)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message) = value
End Set
End Property
Public Property log_no As String
Get
        Return ic.StringByIndex(slotindex_log_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_log_no) = value
End Set
End Property
Public Property log_msg_no As String
Get
        Return ic.StringByIndex(slotindex_log_msg_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_log_msg_no) = value
End Set
End Property
Public Property message_v1 As String
Get
        Return ic.StringByIndex(slotindex_message_v1)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v1) = value
End Set
End Property
Public Property message_v2 As String
Get
        Return ic.StringByIndex(slotindex_message_v2)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v2) = value
End Set
End Property
Public Property message_v3 As String
Get
        Return ic.StringByIndex(slotindex_message_v3)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v3) = value
End Set
End Property
Public Property message_v4 As String
Get
        Return ic.StringByIndex(slotindex_message_v4)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_message_v4) = value
End Set
End Property
''' <summary>
''' Returns a new S10_Slots_bapireturn1 built from this object's ic on each call.
''' </summary>
Function Slot() As S10_Slots_bapireturn1
Return New S10_Slots_bapireturn1(ic)
End Function
End Class

''' <summary>
''' Slot view for S10_bapireturn1. Every property reads S10_bapireturn1's Shared indexes, never
''' S10_bapireturn's.
''' </summary>
Public Class S10_Slots_bapireturn1
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
ReadOnly Property type As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_type)
End Get
End Property
ReadOnly Property id As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_id)
End Get
End Property
''' <summary>
''' Uses the number position. Its value stays in the Slot and is not converted here.
''' </summary>
ReadOnly Property number As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_number)
End Get
End Property
ReadOnly Property message As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_message)
End Get
End Property
ReadOnly Property log_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_log_no)
End Get
End Property
ReadOnly Property log_msg_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_log_msg_no)
End Get
End Property
ReadOnly Property message_v1 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_message_v1)
End Get
End Property
ReadOnly Property message_v2 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_message_v2)
End Get
End Property
ReadOnly Property message_v3 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_message_v3)
End Get
End Property
ReadOnly Property message_v4 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapireturn1.slotindex_message_v4)
End Get
End Property
End Class

''' <summary>
''' Typed view over a six-field record that mixes String and Date properties. The constructor sets
''' S10classname, and Initialize_slotindex must run before the properties are used.
''' </summary>
Public Class S10_bapisdbusi
Inherits NormeLor.Any
Sub New()
S10classname = "bapisdbusi"
End Sub
''' <summary>
''' Shared and Friend, so S10_Slots_bapisdbusi can read the positions. Each one is 0 until
''' Initialize_slotindex assigns it.
''' </summary>
Friend Shared slotindex_incoterms1 As Integer

Friend Shared slotindex_incoterms2 As Integer

Friend Shared slotindex_pmnttrms As Integer

Friend Shared slotindex_price_date As Integer

Friend Shared slotindex_purch_no_c As Integer

Friend Shared slotindex_deliv_type As Integer

''' <summary>
''' Resolves six names into the Shared fields. Every instance and the Slots companion use these
''' positions afterwards.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_incoterms1 = ic.IndexByName("incoterms1")
slotindex_incoterms2 = ic.IndexByName("incoterms2")
slotindex_pmnttrms = ic.IndexByName("pmnttrms")
slotindex_price_date = ic.IndexByName("price_date")
slotindex_purch_no_c = ic.IndexByName("purch_no_c")
slotindex_deliv_type = ic.IndexByName("deliv_type")
End Sub
Public Property incoterms1 As String
Get
        Return ic.StringByIndex(slotindex_incoterms1)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_incoterms1) = value
End Set
End Property
Public Property incoterms2 As String
Get
        Return ic.StringByIndex(slotindex_incoterms2)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_incoterms2) = value
End Set
End Property
Public Property pmnttrms As String
Get
        Return ic.StringByIndex(slotindex_pmnttrms)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_pmnttrms) = value
End Set
End Property
''' <summary>
''' The only Date property in this class. It goes through DateByIndex instead of StringByIndex, so
''' changing its type means changing both accessor calls.
''' </summary>
Public Property price_date As Date
Get
        Return ic.DateByIndex(slotindex_price_date)
End Get
Set(value As Date)
        ic.DateByIndex(slotindex_price_date) = value
End Set
End Property
Public Property purch_no_c As String
Get
        Return ic.StringByIndex(slotindex_purch_no_c)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_purch_no_c) = value
End Set
End Property
Public Property deliv_type As String
Get
        Return ic.StringByIndex(slotindex_deliv_type)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_deliv_type) = value
End Set
End Property
''' <summary>
''' Wraps this object's ic in a new S10_Slots_bapisdbusi on each call.
''' </summary>
Function Slot() As S10_Slots_bapisdbusi
Return New S10_Slots_bapisdbusi(ic)
End Function
End Class

''' <summary>
''' Slot view for S10_bapisdbusi. Here every member, including price_date, returns a Slot; the split
''' between String and Date exists only in the data class.
''' </summary>
Public Class S10_Slots_bapisdbusi
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
ReadOnly Property incoterms1 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_incoterms1)
End Get
End Property
ReadOnly Property incoterms2 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_incoterms2)
End Get
End Property
ReadOnly Property pmnttrms As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_pmnttrms)
End Get
End Property
''' <summary>
''' Gives the Slot at the price_date position. The Date conversion in S10_bapisdbusi.price_date does
''' not happen here.
''' </summary>
ReadOnly Property price_date As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_price_date)
End Get
End Property
ReadOnly Property purch_no_c As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_purch_no_c)
End Get
End Property
ReadOnly Property deliv_type As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdbusi.slotindex_deliv_type)
End Get
End Property
End Class

''' <summary>
''' Typed view over a twelve-field record. Four of the fields are Date (req_date_h, war_date, ch_on
''' and qt_valid_t) and the other eight are String.
''' </summary>
Public Class S10_bapisdhd
Inherits NormeLor.Any
Sub New()
S10classname = "bapisdhd"
End Sub
''' <summary>
''' Shared positions, one per field. They are read by this class's properties and by
''' S10_Slots_bapisdhd.
''' </summary>
Friend Shared slotindex_ord_reason As Integer

Friend Shared slotindex_req_date_h As Integer

Friend Shared slotindex_war_date As Integer

Friend Shared slotindex_compl_dlv As Integer

Friend Shared slotindex_ship_cond As Integer

Friend Shared slotindex_po_method As Integer

Friend Shared slotindex_ref_1 As Integer

Friend Shared slotindex_orderer_na As Integer

Friend Shared slotindex_ch_on As Integer

Friend Shared slotindex_doc_type As Integer

Friend Shared slotindex_qt_valid_t As Integer

Friend Shared slotindex_ord_probab As Integer

''' <summary>
''' Resolves all twelve names. Date and String fields are resolved in the same way; the type
''' difference appears only in the property accessors.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_ord_reason = ic.IndexByName("ord_reason")
slotindex_req_date_h = ic.IndexByName("req_date_h")
slotindex_war_date = ic.IndexByName("war_date")
slotindex_compl_dlv = ic.IndexByName("compl_dlv")
slotindex_ship_cond = ic.IndexByName("ship_cond")
slotindex_po_method = ic.IndexByName("po_method")
slotindex_ref_1 = ic.IndexByName("ref_1")
slotindex_orderer_na = ic.IndexByName("orderer_na")
slotindex_ch_on = ic.IndexByName("ch_on")
slotindex_doc_type = ic.IndexByName("doc_type")
slotindex_qt_valid_t = ic.IndexByName("qt_valid_t")
slotindex_ord_probab = ic.IndexByName("ord_probab")
End Sub
Public Property ord_reason As String
Get
        Return ic.StringByIndex(slotindex_ord_reason)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_ord_reason) = value
End Set
End Property
''' <summary>
''' A Date field, read and written through DateByIndex at the resolved position.
''' </summary>
Public Property req_date_h As Date
Get
        Return ic.DateByIndex(slotindex_req_date_h)
End Get
Set(value As Date)
        ic.DateByIndex(slotindex_req_date_h) = value
End Set
End Property
''' <summary>
''' Also a Date, with its own index. Swapping it with req_date_h would exchange the two values
''' without any error.
''' </summary>
Public Property war_date As Date
Get
        Return ic.DateByIndex(slotindex_war_date)
End Get
Set(value As Date)
        ic.DateByIndex(slotindex_war_date) = value
End Set
End Property
Public Property compl_dlv As String
Get
        Return ic.StringByIndex(slotindex_compl_dlv)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_compl_dlv) = value
End Set
End Property
Public Property ship_cond As String
Get
        Return ic.StringByIndex(slotindex_ship_cond)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_ship_cond) = value
End Set
End Property
Public Property po_method As String
Get
        Return ic.StringByIndex(slotindex_po_method)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_po_method) = value
End Set
End Property
''' <summary>
''' ref_1 is held as String, so whatever text the slot contains is returned unchanged.
''' </summary>
Public Property ref_1 As String
Get
        Return ic.StringByIndex(slotindex_ref_1)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_ref_1) = value
End Set
End Property
Public Property orderer_na As String
Get
        Return ic.StringByIndex(slotindex_orderer_na)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_orderer_na) = value
End Set
End Property
''' <summary>
''' A Date field. It uses DateByIndex like the other three date fields of this record.
''' </summary>
Public Property ch_on As Date
Get
        Return ic.DateByIndex(slotindex_ch_on)
End Get
Set(value As Date)
        ic.DateByIndex(slotindex_ch_on) = value
End Set
End Property
Public Property doc_type As String
Get
        Return ic.StringByIndex(slotindex_doc_type)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_doc_type) = value
End Set
End Property
''' <summary>
''' The fourth Date field, stored and read through DateByIndex at the qt_valid_t position.
''' </summary>
Public Property qt_valid_t As Date
Get
        Return ic.DateByIndex(slotindex_qt_valid_t)
End Get
Set(value As Date)
        ic.DateByIndex(slotindex_qt_valid_t) = value
End Set
End Property
''' <summary>
''' Held as String even if the slot contains a number. No parsing or range check is done here.
''' </summary>
Public Property ord_probab As String
Get
        Return ic.StringByIndex(slotindex_ord_probab)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_ord_probab) = value
End Set
End Property
''' <summary>
''' Returns a new S10_Slots_bapisdhd wrapping this object's ic.
''' </summary>
Function Slot() As S10_Slots_bapisdhd
Return New S10_Slots_bapisdhd(ic)
End Function
End Class

''' <summary>
''' Slot view for S10_bapisdhd. It uses that class's Shared positions for all twelve fields.
''' </summary>
Public Class S10_Slots_bapisdhd
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
ReadOnly Property ord_reason As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_ord_reason)
End Get
End Property
''' <summary>
''' Returns the Slot for req_date_h. Date handling happens only in S10_bapisdhd.req_date_h.
''' </summary>
ReadOnly Property req_date_h As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_req_date_h)
End Get
End Property
ReadOnly Property war_date As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_war_date)
End Get
End Property
ReadOnly Property compl_dlv As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_compl_dlv)
End Get
End Property
ReadOnly Property ship_cond As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_ship_cond)
End Get
End Property
ReadOnly Property po_method As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_po_method)
End Get
End Property
ReadOnly Property ref_1 As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_ref_1)
End Get
End Property
ReadOnly Property orderer_na As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_orderer_na)
End Get
End Property
ReadOnly Property ch_on As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_ch_on)
End Get
End Property
ReadOnly Property doc_type As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_doc_type)
End Get
End Property
ReadOnly Property qt_valid_t As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_qt_valid_t)
End Get
End Property
ReadOnly Property ord_probab As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdhd.slotindex_ord_probab)
End Get
End Property
End Class

''' <summary>
''' Typed view over a twenty-five-field record in which every property is a String read or written
''' through StringByIndex.
''' </summary>
Public Class S10_bapisdpart
Inherits NormeLor.Any
Sub New()
S10classname = "bapisdpart"
End Sub
''' <summary>
''' Each field has its own Shared position. S10_Slots_bapisdpart reads these through Friend access.
''' </summary>
Friend Shared slotindex_operation As Integer

Friend Shared slotindex_sd_doc As Integer

Friend Shared slotindex_itm_number As Integer

Friend Shared slotindex_partn_role As Integer

Friend Shared slotindex_customer As Integer

Friend Shared slotindex_vendor_no As Integer

Friend Shared slotindex_person_no As Integer

Friend Shared slotindex_contact As Integer

Friend Shared slotindex_address As Integer

Friend Shared slotindex_unload_pt As Integer

Friend Shared slotindex_country As Integer

Friend Shared slotindex_countryiso As Integer

Friend Shared slotindex_addre_indi As Integer

Friend Shared slotindex_acc_1_time As Integer

Friend Shared slotindex_custhityp As Integer

Friend Shared slotindex_pric_rel As Integer

Friend Shared slotindex_rebate_rel As Integer

Friend Shared slotindex_level_nr As Integer

Friend Shared slotindex_desc_partn As Integer

Friend Shared slotindex_transpzone As Integer

Friend Shared slotindex_assign_hi As Integer

Friend Shared slotindex_vat_reg_no As Integer

Friend Shared slotindex_furtherpar As Integer

Friend Shared slotindex_pers_no As Integer

Friend Shared slotindex_calend_upd As Integer

''' <summary>
''' Resolves all twenty-five names. A name left out here keeps index 0, so its property would
''' silently read and write position 0.
''' </summary>
Public Sub Initialize_slotindex()
slotindex_operation = ic.IndexByName("operation")
slotindex_sd_doc = ic.IndexByName("sd_doc")
slotindex_itm_number = ic.IndexByName("itm_number")
slotindex_partn_role = ic.IndexByName("partn_role")
slotindex_customer = ic.IndexByName("customer")
slotindex_vendor_no = ic.IndexByName("vendor_no")
slotindex_person_no = ic.IndexByName("person_no")
slotindex_contact = ic.IndexByName("contact")
slotindex_address = ic.IndexByName("address")
slotindex_unload_pt = ic.IndexByName("unload_pt")
slotindex_country = ic.IndexByName("country")
slotindex_countryiso = ic.IndexByName("countryiso")
slotindex_addre_indi = ic.IndexByName("addre_indi")
slotindex_acc_1_time = ic.IndexByName("acc_1_time")
slotindex_custhityp = ic.IndexByName("custhityp")
slotindex_pric_rel = ic.IndexByName("pric_rel")
slotindex_rebate_rel = ic.IndexByName("rebate_rel")
slotindex_level_nr = ic.IndexByName("level_nr")
slotindex_desc_partn = ic.IndexByName("desc_partn")
slotindex_transpzone = ic.IndexByName("transpzone")
slotindex_assign_hi = ic.IndexByName("assign_hi")
slotindex_vat_reg_no = ic.IndexByName("vat_reg_no")
slotindex_furtherpar = ic.IndexByName("furtherpar")
slotindex_pers_no = ic.IndexByName("pers_no")
slotindex_calend_upd = ic.IndexByName("calend_upd")
End Sub
Public Property operation As String
Get
        Return ic.StringByIndex(slotindex_operation)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_operation) = value
End Set
End Property
Public Property sd_doc As String
Get
        Return ic.StringByIndex(slotindex_sd_doc)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_sd_doc) = value
End Set
End Property
''' <summary>
''' Kept as String. The value is passed exactly as stored, with no numeric handling.
''' </summary>
Public Property itm_number As String
Get
        Return ic.StringByIndex(slotindex_itm_number)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_itm_number) = value
End Set
End Property
Public Property partn_role As String
Get
        Return ic.StringByIndex(slotindex_partn_role)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_partn_role) = value
End Set
End Property
Public Property customer As String
Get
        Return ic.StringByIndex(slotindex_customer)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_customer) = value
End Set
End Property
Public Property vendor_no As String
Get
        Return ic.StringByIndex(slotindex_vendor_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_vendor_no) = value
End Set
End Property
''' <summary>
''' person_no and pers_no are different slots with separate indexes, so taking one name for the
''' other addresses the other field without any error.
''' </summary>
Public Property person_no As String
Get
        Return ic.StringByIndex(slotindex_person_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_person_no) = value
End Set
End Property
Public Property contact As String
Get
        Return ic.StringByIndex(slotindex_contact)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_contact) = value
End Set
End Property
Public Property address As String
Get
        Return ic.StringByIndex(slotindex_address)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_address) = value
End Set
End Property
Public Property unload_pt As String
Get
        Return ic.StringByIndex(slotindex_unload_pt)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_unload_pt) = value
End Set
End Property
''' <summary>
''' country and countryiso are separate slots, each with its own index. Setting one does not change
''' the other.
''' </summary>
Public Property country As String
Get
        Return ic.StringByIndex(slotindex_country)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_country) = value
End Set
End Property
Public Property countryiso As String
Get
        Return ic.StringByIndex(slotindex_countryiso)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_countryiso) = value
End Set
End Property
Public Property addre_indi As String
Get
        Return ic.StringByIndex(slotindex_addre_indi)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_addre_indi) = value
End Set
End Property
Public Property acc_1_time As String
Get
        Return ic.StringByIndex(slotindex_acc_1_time)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_acc_1_time) = value
End Set
End Property
Public Property custhityp As String
Get
        Return ic.StringByIndex(slotindex_custhityp)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_custhityp) = value
End Set
End Property
Public Property pric_rel As String
Get
        Return ic.StringByIndex(slotindex_pric_rel)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_pric_rel) = value
End Set
End Property
Public Property rebate_rel As String
Get
        Return ic.StringByIndex(slotindex_rebate_rel)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_rebate_rel) = value
End Set
End Property
Public Property level_nr As String
Get
        Return ic.StringByIndex(slotindex_level_nr)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_level_nr) = value
End Set
End Property
Public Property desc_partn As String
Get
        Return ic.StringByIndex(slotindex_desc_partn)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_desc_partn) = value
End Set
End Property
Public Property transpzone As String
Get
        Return ic.StringByIndex(slotindex_transpzone)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_transpzone) = value
End Set
End Property
Public Property assign_hi As String
Get
        Return ic.StringByIndex(slotindex_assign_hi)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_assign_hi) = value
End Set
End Property
Public Property vat_reg_no As String
Get
        Return ic.StringByIndex(slotindex_vat_reg_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_vat_reg_no) = value
End Set
End Property
Public Property furtherpar As String
Get
        Return ic.StringByIndex(slotindex_furtherpar)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_furtherpar) = value
End Set
End Property
''' <summary>
''' Separate from person_no. It has its own position resolved from the name "pers_no".
''' </summary>
Public Property pers_no As String
Get
        Return ic.StringByIndex(slotindex_pers_no)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_pers_no) = value
End Set
End Property
''' <summary>
''' Last field of the record. Like every other field in this class, it goes through StringByIndex at
''' its resolved position.
''' </summary>
Public Property calend_upd As String
Get
        Return ic.StringByIndex(slotindex_calend_upd)
End Get
Set(value As String)
        ic.StringByIndex(slotindex_calend_upd) = value
End Set
End Property
''' <summary>
''' Wraps this object's ic in a new S10_Slots_bapisdpart on every call; the result is not cached.
''' </summary>
Function Slot() As S10_Slots_bapisdpart
Return New S10_Slots_bapisdpart(ic)
End Function
End Class

''' <summary>
''' Slot view for S10_bapisdpart. It returns a Slot for each of the twenty-five positions held in
''' that class.
''' </summary>
Public Class S10_Slots_bapisdpart
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
ic = myic
End Sub
''' <summary>
''' Returns the Slot at the operation position. It depends on S10_bapisdpart.Initialize_slotindex
''' having run.
''' </summary>
ReadOnly Property operation As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_operation)
End Get
End Property
ReadOnly Property sd_doc As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_sd_doc)
End Get
End Property
ReadOnly Property itm_number As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_itm_number)
End Get
End Property
ReadOnly Property partn_role As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_partn_role)
End Get
End Property
ReadOnly Property customer As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_customer)
End Get
End Property
ReadOnly Property vendor_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_vendor_no)
End Get
End Property
ReadOnly Property person_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_person_no)
End Get
End Property
ReadOnly Property contact As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_contact)
End Get
End Property
ReadOnly Property address As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_address)
End Get
End Property
ReadOnly Property unload_pt As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_unload_pt)
End Get
End Property
ReadOnly Property country As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_country)
End Get
End Property
ReadOnly Property countryiso As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_countryiso)
End Get
End Property
ReadOnly Property addre_indi As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_addre_indi)
End Get
End Property
ReadOnly Property acc_1_time As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_acc_1_time)
End Get
End Property
ReadOnly Property custhityp As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_custhityp)
End Get
End Property
ReadOnly Property pric_rel As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_pric_rel)
End Get
End Property
ReadOnly Property rebate_rel As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_rebate_rel)
End Get
End Property
ReadOnly Property level_nr As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_level_nr)
End Get
End Property
ReadOnly Property desc_partn As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_desc_partn)
End Get
End Property
ReadOnly Property transpzone As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_transpzone)
End Get
End Property
ReadOnly Property assign_hi As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_assign_hi)
End Get
End Property
ReadOnly Property vat_reg_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_vat_reg_no)
End Get
End Property
ReadOnly Property furtherpar As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_furtherpar)
End Get
End Property
''' <summary>
''' Uses pers_no's own index, which is separate from person_no's, within the same object.
''' </summary>
ReadOnly Property pers_no As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_pers_no)
End Get
End Property
''' <summary>
''' Last accessor of the wrapper. It uses the calend_upd position and returns the Slot itself.
''' </summary>
ReadOnly Property calend_upd As NormeLor.Slot
Get
            Return ic.SlotByIndex(S10_bapisdpart.slotindex_calend_upd)
End Get
End Property
End Class
