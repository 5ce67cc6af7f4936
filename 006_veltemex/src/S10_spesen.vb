' Gives typed, named access to the slots behind ic for the class named "spesen".
' Initialize_slotindex looks up each slot name once through ic.IndexByName and stores the result
' in a Shared Integer field. Each property then passes its cached index to the ic accessor that
' matches its type: String, Decimal, Integer, Boolean, Date, Object or Folder. The indexes are
' Shared, so one call serves every instance, and it has to run before any property is read or
' written. Slot() passes the same ic to a new S10_Slots_spesen.
Imports NormeLor
Imports System.Web
Imports System.Web.UI

''' <summary>
''' Inherits Any, whose S10classname the constructor sets and whose ic member all the code here goes
''' through. The class declares no instance fields. Its only state is the Shared index table, so
''' every value a property reads or writes passes through ic.
''' </summary>
Public Class S10_spesen
	Inherits Any
	''' <summary>
	''' Cached index of the betrg slot. Like every slotindex_ field it is Shared and holds the
	''' Integer default 0 until Initialize_slotindex assigns it. If a property is used before that
	''' call, it passes 0 to ic instead of its own index. For example, betrg and waers would then
	''' both hand index 0 to their accessors.
	''' </summary>
	Friend Shared slotindex_betrg As Integer
	Friend Shared slotindex_waers As Integer
	Friend Shared slotindex_wbetr As Integer
	''' <summary>
	''' The betrg_check index backs the only Boolean property in the class. A new Boolean slot would
	''' need a field here, a lookup line and a property that uses ic.BooleanByIndex.
	''' </summary>
	Friend Shared slotindex_betrg_check As Integer
	Friend Shared slotindex_kmval As Integer
	''' <summary>
	''' Nine detail slots, numbered 1 to 9. The detail_label_n and detail_fname_n fields further
	''' down use the same 1 to 9 numbering.
	''' </summary>
	Friend Shared slotindex_detail_1 As Integer
	Friend Shared slotindex_detail_2 As Integer
	Friend Shared slotindex_detail_3 As Integer
	Friend Shared slotindex_detail_4 As Integer
	Friend Shared slotindex_detail_5 As Integer
	Friend Shared slotindex_detail_6 As Integer
	Friend Shared slotindex_detail_7 As Integer
	Friend Shared slotindex_detail_8 As Integer
	Friend Shared slotindex_detail_9 As Integer
	Friend Shared slotindex_text As Integer
	''' <summary>
	''' Eight person groups follow. Each group has five fields in the fixed order pernr, nachn,
	''' vorna, title, company, with the group number as suffix. Group n starts at field 5(n−1)+1 of
	''' this block, so group 3 starts at the 11th field, pernr3.
	''' </summary>
	Friend Shared slotindex_pernr1 As Integer
	Friend Shared slotindex_nachn1 As Integer
	Friend Shared slotindex_vorna1 As Integer
	Friend Shared slotindex_title1 As Integer
	Friend Shared slotindex_company1 As Integer
	Friend Shared slotindex_pernr2 As Integer
	Friend Shared slotindex_nachn2 As Integer
	Friend Shared slotindex_vorna2 As Integer
	Friend Shared slotindex_title2 As Integer
	Friend Shared slotindex_company2 As Integer
	Friend Shared slotindex_pernr3 As Integer
	Friend Shared slotindex_nachn3 As Integer
	Friend Shared slotindex_vorna3 As Integer
	Friend Shared slotindex_title3 As Integer
	Friend Shared slotindex_company3 As Integer
	Friend Shared slotindex_pernr4 As Integer
	Friend Shared slotindex_nachn4 As Integer
	Friend Shared slotindex_vorna4 As Integer
	Friend Shared slotindex_title4 As Integer
	Friend Shared slotindex_company4 As Integer
	Friend Shared slotindex_pernr5 As Integer
	Friend Shared slotindex_nachn5 As Integer
	Friend Shared slotindex_vorna5 As Integer
	Friend Shared slotindex_title5 As Integer
	Friend Shared slotindex_company5 As Integer
	Friend Shared slotindex_pernr6 As Integer
	Friend Shared slotindex_nachn6 As Integer
	Friend Shared slotindex_vorna6 As Integer
	Friend Shared slotindex_title6 As Integer
	Friend Shared slotindex_company6 As Integer
	Friend Shared slotindex_pernr7 As Integer
	Friend Shared slotindex_nachn7 As Integer
	Friend Shared slotindex_vorna7 As Integer
	Friend Shared slotindex_title7 As Integer
	Friend Shared slotindex_company7 As Integer
	Friend Shared slotindex_pernr8 As Integer
	Friend Shared slotindex_nachn8 As Integer
	Friend Shared slotindex_vorna8 As Integer
	Friend Shared slotindex_title8 As Integer
	Friend Shared slotindex_company8 As Integer
	''' <summary>
	''' Six kmval_n slots, paired by number with kmval_from_n and kmval_to_n below. The kmval_n
	''' slots are read as Integer, but the from and to slots are read as String, so the same number
	''' selects slots of two types.
	''' </summary>
	Friend Shared slotindex_kmval_1 As Integer
	Friend Shared slotindex_kmval_2 As Integer
	Friend Shared slotindex_kmval_3 As Integer
	Friend Shared slotindex_kmval_4 As Integer
	Friend Shared slotindex_kmval_5 As Integer
	Friend Shared slotindex_kmval_6 As Integer
	Friend Shared slotindex_kmval_from_1 As Integer
	Friend Shared slotindex_kmval_from_2 As Integer
	Friend Shared slotindex_kmval_from_3 As Integer
	Friend Shared slotindex_kmval_from_4 As Integer
	Friend Shared slotindex_kmval_from_5 As Integer
	Friend Shared slotindex_kmval_from_6 As Integer
	Friend Shared slotindex_kmval_to_1 As Integer
	Friend Shared slotindex_kmval_to_2 As Integer
	Friend Shared slotindex_kmval_to_3 As Integer
	Friend Shared slotindex_kmval_to_4 As Integer
	Friend Shared slotindex_kmval_to_5 As Integer
	Friend Shared slotindex_kmval_to_6 As Integer
	''' <summary>
	''' Nine detail_label slots, numbered like detail_1 to detail_9.
	''' </summary>
	Friend Shared slotindex_detail_label_1 As Integer
	Friend Shared slotindex_detail_label_2 As Integer
	Friend Shared slotindex_detail_label_3 As Integer
	Friend Shared slotindex_detail_label_4 As Integer
	Friend Shared slotindex_detail_label_5 As Integer
	Friend Shared slotindex_detail_label_6 As Integer
	Friend Shared slotindex_detail_label_7 As Integer
	Friend Shared slotindex_detail_label_8 As Integer
	Friend Shared slotindex_detail_label_9 As Integer
	''' <summary>
	''' Nine detail_fname slots with the same 1 to 9 numbering as detail_n and detail_label_n.
	''' </summary>
	Friend Shared slotindex_detail_fname_1 As Integer
	Friend Shared slotindex_detail_fname_2 As Integer
	Friend Shared slotindex_detail_fname_3 As Integer
	Friend Shared slotindex_detail_fname_4 As Integer
	Friend Shared slotindex_detail_fname_5 As Integer
	Friend Shared slotindex_detail_fname_6 As Integer
	Friend Shared slotindex_detail_fname_7 As Integer
	Friend Shared slotindex_detail_fname_8 As Integer
	Friend Shared slotindex_detail_fname_9 As Integer
	''' <summary>
	''' The bldat index backs the only DateTime property. The weekday index that follows belongs to
	''' a separate String slot.
	''' </summary>
	Friend Shared slotindex_bldat As Integer
	Friend Shared slotindex_weekday As Integer
	''' <summary>
	''' Two link strings and kmval_calculated. The last is an Integer slot of its own, apart from
	''' kmval and kmval_1 to kmval_6.
	''' </summary>
	Friend Shared slotindex_betrg_link As Integer
	Friend Shared slotindex_kmval_link As Integer
	Friend Shared slotindex_kmval_calculated As Integer
	Friend Shared slotindex_label_editor As Integer
	Friend Shared slotindex_label_persons As Integer
	Friend Shared slotindex_uploadhtml As Integer
	''' <summary>
	''' Five attachment_docid slots, paired by number with the five attachment_title slots below.
	''' attachment_crepid and attachment_image_link are single slots with no number.
	''' </summary>
	Friend Shared slotindex_attachment_docid1 As Integer
	Friend Shared slotindex_attachment_docid2 As Integer
	Friend Shared slotindex_attachment_docid3 As Integer
	Friend Shared slotindex_attachment_docid4 As Integer
	Friend Shared slotindex_attachment_docid5 As Integer
	Friend Shared slotindex_attachment_title1 As Integer
	Friend Shared slotindex_attachment_title2 As Integer
	Friend Shared slotindex_attachment_title3 As Integer
	Friend Shared slotindex_attachment_title4 As Integer
	Friend Shared slotindex_attachment_title5 As Integer
	Friend Shared slotindex_attachment_crepid As Integer
	Friend Shared slotindex_attachment_image_link As Integer
	''' <summary>
	''' Two slots hold object references, read back with a cast to spesenzeile and sapdialog in
	''' their properties.
	''' </summary>
	Friend Shared slotindex_spesenzeile As Integer
	Friend Shared slotindex_mysapdialog As Integer
	''' <summary>
	''' persons is a Folder slot. persons_sort and persons_found_text are plain String slots kept
	''' beside it.
	''' </summary>
	Friend Shared slotindex_persons As Integer
	Friend Shared slotindex_persons_sort As Integer
	Friend Shared slotindex_persons_found_text As Integer
	''' <summary>
	''' Three Folder slots for rfc_input, rfc_output and rfcmessages. Their properties are
	''' read-only.
	''' </summary>
	Friend Shared slotindex_rfc_input As Integer
	Friend Shared slotindex_rfc_output As Integer
	Friend Shared slotindex_rfcmessages As Integer
	''' <summary>
	''' Sets only the class name on the base. It does not call Initialize_slotindex, so creating an
	''' instance neither fills nor resets the Shared indexes.
	''' </summary>
	Public Sub New()
		' Assigns S10classname on the base object before any other member of this class runs for
		' this instance.
		MyBase.S10classname = "spesen"
	End Sub
	''' <summary>
	''' Resolves every slot name to an index and caches it in the Shared fields. Each name string is
	''' the field name without its slotindex_ prefix, for example "betrg" for slotindex_betrg. The
	''' fields are Shared, so a call through any instance replaces the indexes all instances use. If
	''' a later call runs against an ic that lays out its slots differently, the earlier values are
	''' overwritten.
	''' </summary>
	Public Sub Initialize_slotindex()
		' Lookups run in declaration order. Each lookup only assigns its own field, so their order
		' does not change any result.
		slotindex_betrg = ic.IndexByName("betrg")
		slotindex_waers = ic.IndexByName("waers")
		slotindex_wbetr = ic.IndexByName("wbetr")
		slotindex_betrg_check = ic.IndexByName("betrg_check")
		slotindex_kmval = ic.IndexByName("kmval")
		' detail_1 to detail_9 are looked up one per line. A new detail_10 would need its own
		' field, its own line here and its own property.
		slotindex_detail_1 = ic.IndexByName("detail_1")
		slotindex_detail_2 = ic.IndexByName("detail_2")
		slotindex_detail_3 = ic.IndexByName("detail_3")
		slotindex_detail_4 = ic.IndexByName("detail_4")
		slotindex_detail_5 = ic.IndexByName("detail_5")
		slotindex_detail_6 = ic.IndexByName("detail_6")
		slotindex_detail_7 = ic.IndexByName("detail_7")
		slotindex_detail_8 = ic.IndexByName("detail_8")
		slotindex_detail_9 = ic.IndexByName("detail_9")
		slotindex_text = ic.IndexByName("text")
		' The person lookups keep the same five-field pattern per group as the declarations, with
		' names like "pernr1" and "company1".
		slotindex_pernr1 = ic.IndexByName("pernr1")
		slotindex_nachn1 = ic.IndexByName("nachn1")
		slotindex_vorna1 = ic.IndexByName("vorna1")
		slotindex_title1 = ic.IndexByName("title1")
		slotindex_company1 = ic.IndexByName("company1")
		slotindex_pernr2 = ic.IndexByName("pernr2")
		slotindex_nachn2 = ic.IndexByName("nachn2")
		slotindex_vorna2 = ic.IndexByName("vorna2")
		slotindex_title2 = ic.IndexByName("title2")
		slotindex_company2 = ic.IndexByName("company2")
		slotindex_pernr3 = ic.IndexByName("pernr3")
		slotindex_nachn3 = ic.IndexByName("nachn3")
		slotindex_vorna3 = ic.IndexByName("vorna3")
		slotindex_title3 = ic.IndexByName("title3")
		slotindex_company3 = ic.IndexByName("company3")
		slotindex_pernr4 = ic.IndexByName("pernr4")
		slotindex_nachn4 = ic.IndexByName("nachn4")
		slotindex_vorna4 = ic.IndexByName("vorna4")
		slotindex_title4 = ic.IndexByName("title4")
		slotindex_company4 = ic.IndexByName("company4")
		slotindex_pernr5 = ic.IndexByName("pernr5")
		slotindex_nachn5 = ic.IndexByName("nachn5")
		slotindex_vorna5 = ic.IndexByName("vorna5")
		slotindex_title5 = ic.IndexByName("title5")
		slotindex_company5 = ic.IndexByName("company5")
		slotindex_pernr6 = ic.IndexByName("pernr6")
		slotindex_nachn6 = ic.IndexByName("nachn6")
		slotindex_vorna6 = ic.IndexByName("vorna6")
		slotindex_title6 = ic.IndexByName("title6")
		slotindex_company6 = ic.IndexByName("company6")
		slotindex_pernr7 = ic.IndexByName("pernr7")
		slotindex_nachn7 = ic.IndexByName("nachn7")
		slotindex_vorna7 = ic.IndexByName("vorna7")
		slotindex_title7 = ic.IndexByName("title7")
		slotindex_company7 = ic.IndexByName("company7")
		slotindex_pernr8 = ic.IndexByName("pernr8")
		slotindex_nachn8 = ic.IndexByName("nachn8")
		slotindex_vorna8 = ic.IndexByName("vorna8")
		slotindex_title8 = ic.IndexByName("title8")
		slotindex_company8 = ic.IndexByName("company8")
		' The six kmval_n names are looked up, then kmval_from_n, then kmval_to_n.
		slotindex_kmval_1 = ic.IndexByName("kmval_1")
		slotindex_kmval_2 = ic.IndexByName("kmval_2")
		slotindex_kmval_3 = ic.IndexByName("kmval_3")
		slotindex_kmval_4 = ic.IndexByName("kmval_4")
		slotindex_kmval_5 = ic.IndexByName("kmval_5")
		slotindex_kmval_6 = ic.IndexByName("kmval_6")
		slotindex_kmval_from_1 = ic.IndexByName("kmval_from_1")
		slotindex_kmval_from_2 = ic.IndexByName("kmval_from_2")
		slotindex_kmval_from_3 = ic.IndexByName("kmval_from_3")
		slotindex_kmval_from_4 = ic.IndexByName("kmval_from_4")
		slotindex_kmval_from_5 = ic.IndexByName("kmval_from_5")
		slotindex_kmval_from_6 = ic.IndexByName("kmval_from_6")
		slotindex_kmval_to_1 = ic.IndexByName("kmval_to_1")
		slotindex_kmval_to_2 = ic.IndexByName("kmval_to_2")
		slotindex_kmval_to_3 = ic.IndexByName("kmval_to_3")
		slotindex_kmval_to_4 = ic.IndexByName("kmval_to_4")
		slotindex_kmval_to_5 = ic.IndexByName("kmval_to_5")
		slotindex_kmval_to_6 = ic.IndexByName("kmval_to_6")
		' Label and fname lookups cover 1 to 9, matching the detail slots.
		slotindex_detail_label_1 = ic.IndexByName("detail_label_1")
		slotindex_detail_label_2 = ic.IndexByName("detail_label_2")
		slotindex_detail_label_3 = ic.IndexByName("detail_label_3")
		slotindex_detail_label_4 = ic.IndexByName("detail_label_4")
		slotindex_detail_label_5 = ic.IndexByName("detail_label_5")
		slotindex_detail_label_6 = ic.IndexByName("detail_label_6")
		slotindex_detail_label_7 = ic.IndexByName("detail_label_7")
		slotindex_detail_label_8 = ic.IndexByName("detail_label_8")
		slotindex_detail_label_9 = ic.IndexByName("detail_label_9")
		slotindex_detail_fname_1 = ic.IndexByName("detail_fname_1")
		slotindex_detail_fname_2 = ic.IndexByName("detail_fname_2")
		slotindex_detail_fname_3 = ic.IndexByName("detail_fname_3")
		slotindex_detail_fname_4 = ic.IndexByName("detail_fname_4")
		slotindex_detail_fname_5 = ic.IndexByName("detail_fname_5")
		slotindex_detail_fname_6 = ic.IndexByName("detail_fname_6")
		slotindex_detail_fname_7 = ic.IndexByName("detail_fname_7")
		slotindex_detail_fname_8 = ic.IndexByName("detail_fname_8")
		slotindex_detail_fname_9 = ic.IndexByName("detail_fname_9")
		' Single date, weekday, link and label slots are resolved here, each by its plain name.
		slotindex_bldat = ic.IndexByName("bldat")
		slotindex_weekday = ic.IndexByName("weekday")
		slotindex_betrg_link = ic.IndexByName("betrg_link")
		slotindex_kmval_link = ic.IndexByName("kmval_link")
		slotindex_kmval_calculated = ic.IndexByName("kmval_calculated")
		slotindex_label_editor = ic.IndexByName("label_editor")
		slotindex_label_persons = ic.IndexByName("label_persons")
		slotindex_uploadhtml = ic.IndexByName("uploadhtml")
		' Attachment doc ids and titles, 1 to 5 each, then the two unnumbered attachment slots.
		slotindex_attachment_docid1 = ic.IndexByName("attachment_docid1")
		slotindex_attachment_docid2 = ic.IndexByName("attachment_docid2")
		slotindex_attachment_docid3 = ic.IndexByName("attachment_docid3")
		slotindex_attachment_docid4 = ic.IndexByName("attachment_docid4")
		slotindex_attachment_docid5 = ic.IndexByName("attachment_docid5")
		slotindex_attachment_title1 = ic.IndexByName("attachment_title1")
		slotindex_attachment_title2 = ic.IndexByName("attachment_title2")
		slotindex_attachment_title3 = ic.IndexByName("attachment_title3")
		slotindex_attachment_title4 = ic.IndexByName("attachment_title4")
		slotindex_attachment_title5 = ic.IndexByName("attachment_title5")
		slotindex_attachment_crepid = ic.IndexByName("attachment_crepid")
		slotindex_attachment_image_link = ic.IndexByName("attachment_image_link")
		' The object slots and the Folder slots are resolved with the same IndexByName call as the
		' scalar slots; only the accessor used later differs.
		slotindex_spesenzeile = ic.IndexByName("spesenzeile")
		slotindex_mysapdialog = ic.IndexByName("mysapdialog")
		slotindex_persons = ic.IndexByName("persons")
		slotindex_persons_sort = ic.IndexByName("persons_sort")
		slotindex_persons_found_text = ic.IndexByName("persons_found_text")
		' These last three lookups feed the read-only Folder properties at the end of the class.
		slotindex_rfc_input = ic.IndexByName("rfc_input")
		slotindex_rfc_output = ic.IndexByName("rfc_output")
		slotindex_rfcmessages = ic.IndexByName("rfcmessages")
	End Sub

	''' <summary>
	''' Reads and writes the betrg slot as Decimal through ic.DecimalByIndex. The getter and setter
	''' hold no copy, so each access goes back to ic with the cached index.
	''' </summary>
	Public Property betrg() As Decimal
		Get
			Return ic.DecimalByIndex(slotindex_betrg)
		End Get
		Set(ByVal value As Decimal)
			ic.DecimalByIndex(slotindex_betrg) = value
		End Set
	End Property
	''' <summary>
	''' waers is a String slot, separate from the Decimal betrg and wbetr slots. Nothing in this
	''' class ties the three together.
	''' </summary>
	Public Property waers() As String
		Get
			Return ic.StringByIndex(slotindex_waers)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_waers) = value
		End Set
	End Property
	''' <summary>
	''' wbetr uses the same Decimal accessor as betrg, but with its own index.
	''' </summary>
	Public Property wbetr() As Decimal
		Get
			Return ic.DecimalByIndex(slotindex_wbetr)
		End Get
		Set(ByVal value As Decimal)
			ic.DecimalByIndex(slotindex_wbetr) = value
		End Set
	End Property
	''' <summary>
	''' Boolean access through ic.BooleanByIndex, the only use of that accessor in the class.
	''' </summary>
	Public Property betrg_check() As Boolean
		Get
			Return ic.BooleanByIndex(slotindex_betrg_check)
		End Get
		Set(ByVal value As Boolean)
			ic.BooleanByIndex(slotindex_betrg_check) = value
		End Set
	End Property
	''' <summary>
	''' kmval is read and written as Integer. kmval_calculated and kmval_1 to kmval_6 are separate
	''' slots, and this property neither sums nor copies them.
	''' </summary>
	Public Property kmval() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval) = value
		End Set
	End Property
	''' <summary>
	''' The nine detail properties share one shape. Each getter and setter passes its own numbered
	''' index to ic.StringByIndex.
	''' </summary>
	Public Property detail_1() As String
		Get
			Return ic.StringByIndex(slotindex_detail_1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_1) = value
		End Set
	End Property
	Public Property detail_2() As String
		Get
			Return ic.StringByIndex(slotindex_detail_2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_2) = value
		End Set
	End Property
	Public Property detail_3() As String
		Get
			Return ic.StringByIndex(slotindex_detail_3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_3) = value
		End Set
	End Property
	Public Property detail_4() As String
		Get
			Return ic.StringByIndex(slotindex_detail_4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_4) = value
		End Set
	End Property
	Public Property detail_5() As String
		Get
			Return ic.StringByIndex(slotindex_detail_5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_5) = value
		End Set
	End Property
	Public Property detail_6() As String
		Get
			Return ic.StringByIndex(slotindex_detail_6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_6) = value
		End Set
	End Property
	Public Property detail_7() As String
		Get
			Return ic.StringByIndex(slotindex_detail_7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_7) = value
		End Set
	End Property
	Public Property detail_8() As String
		Get
			Return ic.StringByIndex(slotindex_detail_8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_8) = value
		End Set
	End Property
	Public Property detail_9() As String
		Get
			Return ic.StringByIndex(slotindex_detail_9)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_9) = value
		End Set
	End Property
	''' <summary>
	''' text is a single String slot with no numbered siblings.
	''' </summary>
	Public Property text() As String
		Get
			Return ic.StringByIndex(slotindex_text)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_text) = value
		End Set
	End Property
	''' <summary>
	''' The person properties repeat for groups 1 to 8. Each of the 40 properties uses the index
	''' field whose name matches its own, for example pernr1 with slotindex_pernr1.
	''' </summary>
	Public Property pernr1() As String
		Get
			Return ic.StringByIndex(slotindex_pernr1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr1) = value
		End Set
	End Property
	Public Property nachn1() As String
		Get
			Return ic.StringByIndex(slotindex_nachn1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn1) = value
		End Set
	End Property
	Public Property vorna1() As String
		Get
			Return ic.StringByIndex(slotindex_vorna1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna1) = value
		End Set
	End Property
	Public Property title1() As String
		Get
			Return ic.StringByIndex(slotindex_title1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title1) = value
		End Set
	End Property
	Public Property company1() As String
		Get
			Return ic.StringByIndex(slotindex_company1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company1) = value
		End Set
	End Property
	''' <summary>
	''' Group 2 starts here. Groups 3 to 8 follow with the same five properties in the same order.
	''' </summary>
	Public Property pernr2() As String
		Get
			Return ic.StringByIndex(slotindex_pernr2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr2) = value
		End Set
	End Property
	Public Property nachn2() As String
		Get
			Return ic.StringByIndex(slotindex_nachn2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn2) = value
		End Set
	End Property
	Public Property vorna2() As String
		Get
			Return ic.StringByIndex(slotindex_vorna2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna2) = value
		End Set
	End Property
	Public Property title2() As String
		Get
			Return ic.StringByIndex(slotindex_title2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title2) = value
		End Set
	End Property
	Public Property company2() As String
		Get
			Return ic.StringByIndex(slotindex_company2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company2) = value
		End Set
	End Property
	Public Property pernr3() As String
		Get
			Return ic.StringByIndex(slotindex_pernr3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr3) = value
		End Set
	End Property
	Public Property nachn3() As String
		Get
			Return ic.StringByIndex(slotindex_nachn3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn3) = value
		End Set
	End Property
	Public Property vorna3() As String
		Get
			Return ic.StringByIndex(slotindex_vorna3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna3) = value
		End Set
	End Property
	Public Property title3() As String
		Get
			Return ic.StringByIndex(slotindex_title3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title3) = value
		End Set
	End Property
	Public Property company3() As String
		Get
			Return ic.StringByIndex(slotindex_company3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company3) = value
		End Set
	End Property
	Public Property pernr4() As String
		Get
			Return ic.StringByIndex(slotindex_pernr4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr4) = value
		End Set
	End Property
	Public Property nachn4() As String
		Get
			Return ic.StringByIndex(slotindex_nachn4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn4) = value
		End Set
	End Property
	Public Property vorna4() As String
		Get
			Return ic.StringByIndex(slotindex_vorna4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna4) = value
		End Set
	End Property
	Public Property title4() As String
		Get
			Return ic.StringByIndex(slotindex_title4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title4) = value
		End Set
	End Property
	Public Property company4() As String
		Get
			Return ic.StringByIndex(slotindex_company4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company4) = value
		End Set
	End Property
	Public Property pernr5() As String
		Get
			Return ic.StringByIndex(slotindex_pernr5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr5) = value
		End Set
	End Property
	Public Property nachn5() As String
		Get
			Return ic.StringByIndex(slotindex_nachn5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn5) = value
		End Set
	End Property
	Public Property vorna5() As String
		Get
			Return ic.StringByIndex(slotindex_vorna5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna5) = value
		End Set
	End Property
	Public Property title5() As String
		Get
			Return ic.StringByIndex(slotindex_title5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title5) = value
		End Set
	End Property
	Public Property company5() As String
		Get
			Return ic.StringByIndex(slotindex_company5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company5) = value
		End Set
	End Property
	Public Property pernr6() As String
		Get
			Return ic.StringByIndex(slotindex_pernr6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr6) = value
		End Set
	End Property
	Public Property nachn6() As String
		Get
			Return ic.StringByIndex(slotindex_nachn6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn6) = value
		End Set
	End Property
	Public Property vorna6() As String
		Get
			Return ic.StringByIndex(slotindex_vorna6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna6) = value
		End Set
	End Property
	Public Property title6() As String
		Get
			Return ic.StringByIndex(slotindex_title6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title6) = value
		End Set
	End Property
	Public Property company6() As String
		Get
			Return ic.StringByIndex(slotindex_company6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company6) = value
		End Set
	End Property
	Public Property pernr7() As String
		Get
			Return ic.StringByIndex(slotindex_pernr7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr7) = value
		End Set
	End Property
	Public Property nachn7() As String
		Get
			Return ic.StringByIndex(slotindex_nachn7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn7) = value
		End Set
	End Property
	Public Property vorna7() As String
		Get
			Return ic.StringByIndex(slotindex_vorna7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna7) = value
		End Set
	End Property
	Public Property title7() As String
		Get
			Return ic.StringByIndex(slotindex_title7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title7) = value
		End Set
	End Property
	Public Property company7() As String
		Get
			Return ic.StringByIndex(slotindex_company7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company7) = value
		End Set
	End Property
	Public Property pernr8() As String
		Get
			Return ic.StringByIndex(slotindex_pernr8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_pernr8) = value
		End Set
	End Property
	Public Property nachn8() As String
		Get
			Return ic.StringByIndex(slotindex_nachn8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_nachn8) = value
		End Set
	End Property
	Public Property vorna8() As String
		Get
			Return ic.StringByIndex(slotindex_vorna8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vorna8) = value
		End Set
	End Property
	Public Property title8() As String
		Get
			Return ic.StringByIndex(slotindex_title8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_title8) = value
		End Set
	End Property
	Public Property company8() As String
		Get
			Return ic.StringByIndex(slotindex_company8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_company8) = value
		End Set
	End Property
	''' <summary>
	''' kmval_1 to kmval_6 are Integer accessors. Their matching kmval_from_n and kmval_to_n
	''' properties below are String accessors.
	''' </summary>
	Public Property kmval_1() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_1)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_1) = value
		End Set
	End Property
	Public Property kmval_2() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_2)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_2) = value
		End Set
	End Property
	Public Property kmval_3() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_3)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_3) = value
		End Set
	End Property
	Public Property kmval_4() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_4)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_4) = value
		End Set
	End Property
	Public Property kmval_5() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_5)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_5) = value
		End Set
	End Property
	Public Property kmval_6() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_6)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_6) = value
		End Set
	End Property
	''' <summary>
	''' kmval_from_1 to kmval_from_6 are String slots read and written through ic.StringByIndex.
	''' </summary>
	Public Property kmval_from_1() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_1) = value
		End Set
	End Property
	Public Property kmval_from_2() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_2) = value
		End Set
	End Property
	Public Property kmval_from_3() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_3) = value
		End Set
	End Property
	Public Property kmval_from_4() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_4) = value
		End Set
	End Property
	Public Property kmval_from_5() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_5) = value
		End Set
	End Property
	Public Property kmval_from_6() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_from_6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_from_6) = value
		End Set
	End Property
	''' <summary>
	''' kmval_to_1 to kmval_to_6 mirror the from properties, with indexes of their own.
	''' </summary>
	Public Property kmval_to_1() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_1) = value
		End Set
	End Property
	Public Property kmval_to_2() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_2) = value
		End Set
	End Property
	Public Property kmval_to_3() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_3) = value
		End Set
	End Property
	Public Property kmval_to_4() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_4) = value
		End Set
	End Property
	Public Property kmval_to_5() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_5) = value
		End Set
	End Property
	Public Property kmval_to_6() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_to_6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_to_6) = value
		End Set
	End Property
	''' <summary>
	''' Nine detail_label properties, numbered to match detail_1 to detail_9.
	''' </summary>
	Public Property detail_label_1() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_1) = value
		End Set
	End Property
	Public Property detail_label_2() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_2) = value
		End Set
	End Property
	Public Property detail_label_3() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_3) = value
		End Set
	End Property
	Public Property detail_label_4() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_4) = value
		End Set
	End Property
	Public Property detail_label_5() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_5) = value
		End Set
	End Property
	Public Property detail_label_6() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_6) = value
		End Set
	End Property
	Public Property detail_label_7() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_7) = value
		End Set
	End Property
	Public Property detail_label_8() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_8) = value
		End Set
	End Property
	Public Property detail_label_9() As String
		Get
			Return ic.StringByIndex(slotindex_detail_label_9)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_label_9) = value
		End Set
	End Property
	''' <summary>
	''' Nine detail_fname properties with the same 1 to 9 numbering.
	''' </summary>
	Public Property detail_fname_1() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_1) = value
		End Set
	End Property
	Public Property detail_fname_2() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_2) = value
		End Set
	End Property
	Public Property detail_fname_3() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_3) = value
		End Set
	End Property
	Public Property detail_fname_4() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_4) = value
		End Set
	End Property
	Public Property detail_fname_5() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_5) = value
		End Set
	End Property
	Public Property detail_fname_6() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_6)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_6) = value
		End Set
	End Property
	Public Property detail_fname_7() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_7)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_7) = value
		End Set
	End Property
	Public Property detail_fname_8() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_8)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_8) = value
		End Set
	End Property
	Public Property detail_fname_9() As String
		Get
			Return ic.StringByIndex(slotindex_detail_fname_9)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_detail_fname_9) = value
		End Set
	End Property
	''' <summary>
	''' The only DateTime property, backed by ic.DateByIndex.
	''' </summary>
	Public Property bldat() As System.DateTime
		Get
			Return ic.DateByIndex(slotindex_bldat)
		End Get
		Set(ByVal value As System.DateTime)
			ic.DateByIndex(slotindex_bldat) = value
		End Set
	End Property
	''' <summary>
	''' weekday is a separate String slot. The bldat setter above writes only through
	''' ic.DateByIndex(slotindex_bldat), so nothing in this class updates weekday when bldat
	''' changes.
	''' </summary>
	Public Property weekday() As String
		Get
			Return ic.StringByIndex(slotindex_weekday)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_weekday) = value
		End Set
	End Property
	Public Property betrg_link() As String
		Get
			Return ic.StringByIndex(slotindex_betrg_link)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_betrg_link) = value
		End Set
	End Property
	Public Property kmval_link() As String
		Get
			Return ic.StringByIndex(slotindex_kmval_link)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kmval_link) = value
		End Set
	End Property
	''' <summary>
	''' kmval_calculated is an Integer slot with no calculation in this class. The getter and setter
	''' only pass the value through ic.IntegerByIndex.
	''' </summary>
	Public Property kmval_calculated() As Integer
		Get
			Return ic.IntegerByIndex(slotindex_kmval_calculated)
		End Get
		Set(ByVal value As Integer)
			ic.IntegerByIndex(slotindex_kmval_calculated) = value
		End Set
	End Property
	Public Property label_editor() As String
		Get
			Return ic.StringByIndex(slotindex_label_editor)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_label_editor) = value
		End Set
	End Property
	Public Property label_persons() As String
		Get
			Return ic.StringByIndex(slotindex_label_persons)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_label_persons) = value
		End Set
	End Property
	''' <summary>
	''' uploadhtml is held as a plain String slot. This property does not change the value on the
	''' way in or out.
	''' </summary>
	Public Property uploadhtml() As String
		Get
			Return ic.StringByIndex(slotindex_uploadhtml)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_uploadhtml) = value
		End Set
	End Property
	''' <summary>
	''' attachment_docid1 to attachment_docid5 are String properties, paired by number with
	''' attachment_title1 to attachment_title5 below.
	''' </summary>
	Public Property attachment_docid1() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_docid1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_docid1) = value
		End Set
	End Property
	Public Property attachment_docid2() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_docid2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_docid2) = value
		End Set
	End Property
	Public Property attachment_docid3() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_docid3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_docid3) = value
		End Set
	End Property
	Public Property attachment_docid4() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_docid4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_docid4) = value
		End Set
	End Property
	Public Property attachment_docid5() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_docid5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_docid5) = value
		End Set
	End Property
	''' <summary>
	''' Title properties 1 to 5, using the same numbering as the doc id properties.
	''' </summary>
	Public Property attachment_title1() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_title1)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_title1) = value
		End Set
	End Property
	Public Property attachment_title2() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_title2)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_title2) = value
		End Set
	End Property
	Public Property attachment_title3() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_title3)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_title3) = value
		End Set
	End Property
	Public Property attachment_title4() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_title4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_title4) = value
		End Set
	End Property
	Public Property attachment_title5() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_title5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_title5) = value
		End Set
	End Property
	''' <summary>
	''' attachment_crepid and attachment_image_link are single String slots with no number.
	''' </summary>
	Public Property attachment_crepid() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_crepid)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_crepid) = value
		End Set
	End Property
	Public Property attachment_image_link() As String
		Get
			Return ic.StringByIndex(slotindex_attachment_image_link)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_attachment_image_link) = value
		End Set
	End Property
	''' <summary>
	''' Reads the object slot and casts it with CType to spesenzeile. If the slot holds an object of
	''' another type, the cast throws an InvalidCastException. The setter stores the reference
	''' through ic.ObjectByIndex without any check.
	''' </summary>
	Public Property spesenzeile() As spesenzeile
		Get
			Return CType(ic.ObjectByIndex(slotindex_spesenzeile), spesenzeile)
		End Get
		Set(ByVal value As spesenzeile)
			ic.ObjectByIndex(slotindex_spesenzeile) = value
		End Set
	End Property
	''' <summary>
	''' Same pattern as spesenzeile, but cast to sapdialog. A stored object of any other type makes
	''' the getter throw.
	''' </summary>
	Public Property mysapdialog() As sapdialog
		Get
			Return CType(ic.ObjectByIndex(slotindex_mysapdialog), sapdialog)
		End Get
		Set(ByVal value As sapdialog)
			ic.ObjectByIndex(slotindex_mysapdialog) = value
		End Set
	End Property
	''' <summary>
	''' Read-only, so callers can work only with the Folder that ic.FolderByIndex returns. The class
	''' offers no way to assign a different Folder to this slot.
	''' </summary>
	Public ReadOnly Property persons() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_persons)
		End Get
	End Property
	''' <summary>
	''' persons_sort and persons_found_text are String slots stored next to the persons Folder.
	''' Nothing in this class sorts persons or fills the text.
	''' </summary>
	Public Property persons_sort() As String
		Get
			Return ic.StringByIndex(slotindex_persons_sort)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_persons_sort) = value
		End Set
	End Property
	Public Property persons_found_text() As String
		Get
			Return ic.StringByIndex(slotindex_persons_found_text)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_persons_found_text) = value
		End Set
	End Property
	''' <summary>
	''' rfc_input, rfc_output and rfcmessages are read-only Folder properties, built the same way as
	''' persons.
	''' </summary>
	Public ReadOnly Property rfc_input() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_rfc_input)
		End Get
	End Property
	Public ReadOnly Property rfc_output() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_rfc_output)
		End Get
	End Property
	Public ReadOnly Property rfcmessages() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_rfcmessages)
		End Get
	End Property
	''' <summary>
	''' Returns a new S10_Slots_spesen built on this instance's ic. Nothing is cached, so each call
	''' creates a separate object.
	''' </summary>
	Public Function Slot() As S10_Slots_spesen
		' Passes ic itself rather than any value read from it, so the new object is built on the
		' same ic this wrapper uses.
		Return New S10_Slots_spesen(ic)
	End Function

End Class
