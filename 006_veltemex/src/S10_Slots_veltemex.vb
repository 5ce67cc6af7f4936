' Gives named, typed access to the data slots of one SmaragdObject. The constructor stores the
' object in the public field ic, and from then on each property getter passes a fixed constant
' from S10_veltemex to ic.SlotByIndex and returns that call's result unchanged. No getter
' computes, checks or combines anything, so which slot a name reaches is decided by the constant
' alone. Whatever happens for an index the object does not hold is decided inside SlotByIndex. The
' only shared state is the ic field: every getter reads it on each call, so it must hold the
' intended object before any property is read.
Imports NormeLor

''' <summary>
''' Exposes the data slots of one interface object as read-only properties. Every property body is
''' the same single call: ic.SlotByIndex with the matching S10_veltemex.slotindex_ constant. No slot
''' is cached here, so each read of a property performs a fresh lookup. Repeated reads inside a loop
''' repeat the lookup each time.
''' </summary>
Public Class S10_Slots_veltemex

  ''' <summary>
  ''' Holds the object that every getter queries. Each getter reads this field afresh on each call,
  ''' so assigning a different object here later redirects every property at once, with no need to
  ''' build a new wrapper. Because the field is public, any code holding the wrapper can do that.
  ''' Code that must keep reads tied to one object should not reassign it.
  ''' </summary>
  Public ic As SmaragdObject

  ''' <summary>
  ''' Stores the given object and does nothing else. It opens no slots and checks nothing about the
  ''' argument, so building a wrapper always succeeds here. Any problem with the object first shows
  ''' up on the first property read, when SlotByIndex is called.
  ''' </summary>
  Public Sub New(myic As SmaragdObject)
    ic = myic
  End Sub

  ''' <summary>
  ''' Each property reads the constant whose suffix after slotindex_ equals the property name. Keep
  ''' that pair aligned when adding or editing a property. Pointing a property at another existing
  ''' constant still compiles and quietly returns that other slot. Adding a slot takes both a
  ''' constant in S10_veltemex and a property here.
  ''' </summary>
  Public ReadOnly Property xmas_logo_html As Slot
    Get
      ' The constant goes to SlotByIndex unchanged. Range and lookup rules for the index are those
      ' of SlotByIndex, so an index the object does not have is handled or rejected there, not in
      ' this getter.
      Return ic.SlotByIndex(S10_veltemex.slotindex_xmas_logo_html)
    End Get
  End Property

  ''' <summary>
  ''' The xmas_ properties share a prefix, but this class links them only by name. Each one reads
  ''' its own constant, and reading xmas_email neither loads nor touches the slot behind xmas_name
  ''' or xmas_feedback.
  ''' </summary>
  Public ReadOnly Property xmas_email As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_xmas_email)
    End Get
  End Property

  Public ReadOnly Property xmas_name As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_xmas_name)
    End Get
  End Property

  Public ReadOnly Property xmas_feedback As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_xmas_feedback)
    End Get
  End Property

  Public ReadOnly Property cisversion As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_cisversion)
    End Get
  End Property

  ''' <summary>
  ''' myuser and allusers go through separate constants. Neither value is derived from the other in
  ''' this class, so code that changes one of these slots must update the other itself if the two
  ''' have to agree.
  ''' </summary>
  Public ReadOnly Property myuser As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myuser)
    End Get
  End Property

  Public ReadOnly Property allusers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allusers)
    End Get
  End Property

  Public ReadOnly Property cisconfightmldiv As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_cisconfightmldiv)
    End Get
  End Property

  Public ReadOnly Property addoncontrol As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_addoncontrol)
    End Get
  End Property

  Public ReadOnly Property sessions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sessions)
    End Get
  End Property

  Public ReadOnly Property ticket As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_ticket)
    End Get
  End Property

  Public ReadOnly Property ticketuser As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_ticketuser)
    End Get
  End Property

  ''' <summary>
  ''' This is the first of many properties whose names end in _changelevel. Their getters are
  ''' identical in form to every other getter here. Whatever the suffix means is set by the code
  ''' that reads and writes those slots, not by this wrapper, which treats them like any other slot.
  ''' </summary>
  Public ReadOnly Property ticketdetails_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_ticketdetails_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' A text search for myclist also matches myclistadmin, because one name contains the other.
  ''' Renaming either property or its constant by substring replacement would change both, so match
  ''' whole identifiers when editing.
  ''' </summary>
  Public ReadOnly Property myclistadmin As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myclistadmin)
    End Get
  End Property

  Public ReadOnly Property myclist As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myclist)
    End Get
  End Property

  Public ReadOnly Property clistdetails_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_clistdetails_changelevel)
    End Get
  End Property

  Public ReadOnly Property clistcustomerlist_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_clistcustomerlist_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' mycustomers_clist and myperformance_clist end in _clist, while the nearby clist-related level
  ''' slots start with clist and end in _changelevel. Each is still a separate constant, so the
  ''' difference in word order must be kept exactly when referring to them.
  ''' </summary>
  Public ReadOnly Property mycustomers_clist As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_clist)
    End Get
  End Property

  Public ReadOnly Property myperformance_clist As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_clist)
    End Get
  End Property

  Public ReadOnly Property clistdropdown_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_clistdropdown_changelevel)
    End Get
  End Property

  Public ReadOnly Property clistddsamples_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_clistddsamples_changelevel)
    End Get
  End Property

  Public ReadOnly Property serverinfo As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_serverinfo)
    End Get
  End Property

  Public ReadOnly Property addonhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_addonhtml)
    End Get
  End Property

  Public ReadOnly Property addonhtml_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_addonhtml_changelevel)
    End Get
  End Property

  Public ReadOnly Property backgroundimage_bottom As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_backgroundimage_bottom)
    End Get
  End Property

  ''' <summary>
  ''' Many other properties start with kunnr_, so searching for slotindex_kunnr finds all of them as
  ''' well as this one. When changing this pairing, match the full identifier so the kunnr_ family
  ''' is not pulled along.
  ''' </summary>
  Public ReadOnly Property kunnr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr)
    End Get
  End Property

  Public ReadOnly Property customer_address_head As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customer_address_head)
    End Get
  End Property

  Public ReadOnly Property customer_address_small As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customer_address_small)
    End Get
  End Property

  Public ReadOnly Property customer_texts_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customer_texts_html)
    End Get
  End Property

  Public ReadOnly Property customertext_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customertext_input)
    End Get
  End Property

  Public ReadOnly Property customertext_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customertext_output)
    End Get
  End Property

  Public ReadOnly Property customer_partners As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customer_partners)
    End Get
  End Property

  ''' <summary>
  ''' kunnr_history and kunnr_history_info are two distinct slots. The longer name is not a
  ''' sub-field of the shorter one; each has its own constant, and reading one does not give access
  ''' to the other.
  ''' </summary>
  Public ReadOnly Property kunnr_history As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_history)
    End Get
  End Property

  Public ReadOnly Property kunnr_history_info As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_history_info)
    End Get
  End Property

  Public ReadOnly Property favorites As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_favorites)
    End Get
  End Property

  Public ReadOnly Property matnr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matnr)
    End Get
  End Property

  Public ReadOnly Property equnr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equnr)
    End Get
  End Property

  Public ReadOnly Property visit As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit)
    End Get
  End Property

  Public ReadOnly Property qmnum As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_qmnum)
    End Get
  End Property

  Public ReadOnly Property vbeln As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_vbeln)
    End Get
  End Property

  Public ReadOnly Property knuma As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_knuma)
    End Get
  End Property

  Public ReadOnly Property clint As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_clint)
    End Get
  End Property

  ''' <summary>
  ''' kunnr_monitor starts a run of nine kunnr_ slots: monitor, visits, faktura, orders, basic,
  ''' inquiries, offers, artikel and reports. The rebuild_ run further down uses the same words
  ''' except visits and reports. Code that walks the two runs side by side must handle those two
  ''' names on its own.
  ''' </summary>
  Public ReadOnly Property kunnr_monitor As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_monitor)
    End Get
  End Property

  Public ReadOnly Property kunnr_visits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_visits)
    End Get
  End Property

  Public ReadOnly Property kunnr_faktura As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_faktura)
    End Get
  End Property

  Public ReadOnly Property kunnr_orders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_orders)
    End Get
  End Property

  Public ReadOnly Property kunnr_basic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_basic)
    End Get
  End Property

  Public ReadOnly Property kunnr_inquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_inquiries)
    End Get
  End Property

  Public ReadOnly Property kunnr_offers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_offers)
    End Get
  End Property

  Public ReadOnly Property kunnr_artikel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_artikel)
    End Get
  End Property

  Public ReadOnly Property kunnr_reports As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_kunnr_reports)
    End Get
  End Property

  ''' <summary>
  ''' rebuild_monitor begins the seven rebuild_ slots. Nothing in this class ties a rebuild_ slot to
  ''' the kunnr_ slot with the same suffix; each pairing exists only in the code that uses both.
  ''' </summary>
  Public ReadOnly Property rebuild_monitor As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_monitor)
    End Get
  End Property

  Public ReadOnly Property rebuild_faktura As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_faktura)
    End Get
  End Property

  Public ReadOnly Property rebuild_orders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_orders)
    End Get
  End Property

  Public ReadOnly Property rebuild_basic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_basic)
    End Get
  End Property

  Public ReadOnly Property rebuild_inquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_inquiries)
    End Get
  End Property

  Public ReadOnly Property rebuild_offers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_offers)
    End Get
  End Property

  Public ReadOnly Property rebuild_artikel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rebuild_artikel)
    End Get
  End Property

  Public ReadOnly Property mysapdialog As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mysapdialog)
    End Get
  End Property

  Public ReadOnly Property visit_update As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_update)
    End Get
  End Property

  ''' <summary>
  ''' complaint here is a single slot. The complaint attachment slots, complaintbuttons1 and
  ''' complaintaddon1 further down read their own constants, so nothing written here reaches them
  ''' through this class.
  ''' </summary>
  Public ReadOnly Property complaint As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_complaint)
    End Get
  End Property

  ''' <summary>
  ''' The detail level slot for viqmel sits apart from allviqmel, viqmel_input and viqmel_output
  ''' further down. All of these are separate constants, so the position of a property in this file
  ''' says nothing about which slot it reads.
  ''' </summary>
  Public ReadOnly Property viqmel_detail_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_viqmel_detail_changelevel)
    End Get
  End Property

  Public ReadOnly Property notification As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_notification)
    End Get
  End Property

  ''' <summary>
  ''' report_id starts the report_ group. report_id and reports are two separate slots even though
  ''' one name is the singular of the other; choose the property by exact name, since both compile
  ''' wherever a Slot is expected.
  ''' </summary>
  Public ReadOnly Property report_id As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_id)
    End Get
  End Property

  Public ReadOnly Property reports As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_reports)
    End Get
  End Property

  ''' <summary>
  ''' report_output_html, report_output_changelevel and report_output_basic (further down) share the
  ''' report_output stem but read three different constants. A change aimed at one of them must not
  ''' be copied to the others by pattern.
  ''' </summary>
  Public ReadOnly Property report_output_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_output_html)
    End Get
  End Property

  Public ReadOnly Property report_options_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_options_html)
    End Get
  End Property

  ''' <summary>
  ''' report_option0 to report_option9 are ten separate properties with ten constants. There is no
  ''' indexed accessor, so code that picks option n at run time needs its own Select Case or lookup
  ''' table. An eleventh option needs a new constant, a new property and a new branch in any such
  ''' table.
  ''' </summary>
  Public ReadOnly Property report_option0 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option0)
    End Get
  End Property

  Public ReadOnly Property report_option1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option1)
    End Get
  End Property

  Public ReadOnly Property report_option2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option2)
    End Get
  End Property

  Public ReadOnly Property report_option3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option3)
    End Get
  End Property

  Public ReadOnly Property report_option4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option4)
    End Get
  End Property

  Public ReadOnly Property report_option5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option5)
    End Get
  End Property

  Public ReadOnly Property report_option6 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option6)
    End Get
  End Property

  Public ReadOnly Property report_option7 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option7)
    End Get
  End Property

  Public ReadOnly Property report_option8 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option8)
    End Get
  End Property

  ''' <summary>
  ''' Last of the numbered report options. Numbering here starts at 0 and ends at 9, whereas the
  ''' kvgr-numbered groups further down run from 1 to 5. Code converting between the two kinds of
  ''' numbering must shift the index itself.
  ''' </summary>
  Public ReadOnly Property report_option9 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_option9)
    End Get
  End Property

  Public ReadOnly Property report_output_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_output_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' report_selected_regions and report_regions_ddl are different slots. This class keeps no link
  ''' between them, so any agreement between what one holds and what the other offers has to be kept
  ''' by the code that fills them.
  ''' </summary>
  Public ReadOnly Property report_selected_regions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_selected_regions)
    End Get
  End Property

  Public ReadOnly Property report_regions_ddl As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_regions_ddl)
    End Get
  End Property

  Public ReadOnly Property report_current_customer As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_current_customer)
    End Get
  End Property

  ''' <summary>
  ''' report_current_customer_default_set is its own slot, not a property of
  ''' report_current_customer. Reading or writing one leaves the other untouched, as far as this
  ''' wrapper is concerned.
  ''' </summary>
  Public ReadOnly Property report_current_customer_default_set As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_current_customer_default_set)
    End Get
  End Property

  Public ReadOnly Property report_customers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_customers)
    End Get
  End Property

  Public ReadOnly Property labelemployee As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_labelemployee)
    End Get
  End Property

  ''' <summary>
  ''' sapkna1 starts a run of sap-prefixed slots that continues to sapvbap. Each has its own
  ''' constant. sapkna1_search, much further down, is a separate slot as well, so the two sapkna1
  ''' names do not share data through this class.
  ''' </summary>
  Public ReadOnly Property sapkna1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapkna1)
    End Get
  End Property

  Public ReadOnly Property sapknb1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapknb1)
    End Get
  End Property

  Public ReadOnly Property sapknb5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapknb5)
    End Get
  End Property

  Public ReadOnly Property sapknvv As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapknvv)
    End Get
  End Property

  Public ReadOnly Property sapknkk As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapknkk)
    End Get
  End Property

  Public ReadOnly Property saptvast As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_saptvast)
    End Get
  End Property

  Public ReadOnly Property sapadr12 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapadr12)
    End Get
  End Property

  Public ReadOnly Property saptbslt As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_saptbslt)
    End Get
  End Property

  Public ReadOnly Property sapsdsalessorders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapsdsalessorders)
    End Get
  End Property

  Public ReadOnly Property sapvepvg As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapvepvg)
    End Get
  End Property

  Public ReadOnly Property sapvbak As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapvbak)
    End Get
  End Property

  Public ReadOnly Property sapvbap As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapvbap)
    End Get
  End Property

  ''' <summary>
  ''' allknc1, allbsad and allbsid are three independent lookups. Their shared all prefix is naming
  ''' only; there is no collection accessor that returns them together.
  ''' </summary>
  Public ReadOnly Property allknc1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allknc1)
    End Get
  End Property

  Public ReadOnly Property allbsad As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allbsad)
    End Get
  End Property

  Public ReadOnly Property allbsid As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allbsid)
    End Get
  End Property

  ''' <summary>
  ''' Five properties share the allvisits stem: allvisits_sort, allvisitsdb, allvisits,
  ''' allvisits_input and allvisits_output. allvisitsdb has no underscore before db, unlike names
  ''' such as stats001periods_db, so the spelling must be copied exactly when pairing it with its
  ''' constant.
  ''' </summary>
  Public ReadOnly Property allvisits_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allvisits_sort)
    End Get
  End Property

  Public ReadOnly Property allvisitsdb As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allvisitsdb)
    End Get
  End Property

  Public ReadOnly Property allvisits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allvisits)
    End Get
  End Property

  Public ReadOnly Property allvisits_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allvisits_input)
    End Get
  End Property

  Public ReadOnly Property allvisits_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allvisits_output)
    End Get
  End Property

  ''' <summary>
  ''' mycustomer_visits is singular, unlike the many mycustomers_ properties that follow. It reads
  ''' its own constant, and mixing up the two spellings compiles but reaches a different slot or
  ''' fails to resolve.
  ''' </summary>
  Public ReadOnly Property mycustomer_visits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomer_visits)
    End Get
  End Property

  Public ReadOnly Property allperiods As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allperiods)
    End Get
  End Property

  ''' <summary>
  ''' alls001 and stats001 begin a scattered set. The stats001 slots also include stats001periods,
  ''' stats001periods_db, stats001periods_changelevel, stats001_input, stats001_output and
  ''' diagram_stats001_changelevel, spread across the file. Grouping in this file is not by stem, so
  ''' search by name rather than by position.
  ''' </summary>
  Public ReadOnly Property alls001 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_alls001)
    End Get
  End Property

  Public ReadOnly Property stats001 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001)
    End Get
  End Property

  Public ReadOnly Property stats001periods As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001periods)
    End Get
  End Property

  Public ReadOnly Property stats001periods_db As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001periods_db)
    End Get
  End Property

  ''' <summary>
  ''' allviqmel and iwviqmel each come with their own _sort slot. The two stems are not aliases:
  ''' four distinct constants back allviqmel, allviqmel_sort, iwviqmel and iwviqmel_sort.
  ''' </summary>
  Public ReadOnly Property allviqmel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allviqmel)
    End Get
  End Property

  Public ReadOnly Property allviqmel_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allviqmel_sort)
    End Get
  End Property

  Public ReadOnly Property iwviqmel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_iwviqmel)
    End Get
  End Property

  Public ReadOnly Property iwviqmel_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_iwviqmel_sort)
    End Get
  End Property

  Public ReadOnly Property stats001periods_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001periods_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' stats002 appears in only two properties here, stats002pc_changelevel and
  ''' stats002periods_changelevel. There is no stats002 data slot in this class, only these two
  ''' level slots.
  ''' </summary>
  Public ReadOnly Property stats002pc_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats002pc_changelevel)
    End Get
  End Property

  Public ReadOnly Property stats002periods_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats002periods_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' report_input_basic and report_output_basic put the direction word before basic. Most other
  ''' input and output pairs in this class put _input or _output at the end of the name, so the
  ''' order of words must be followed exactly.
  ''' </summary>
  Public ReadOnly Property report_input_basic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_input_basic)
    End Get
  End Property

  Public ReadOnly Property report_output_basic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_report_output_basic)
    End Get
  End Property

  ''' <summary>
  ''' mylaunchpad and mytiles are adjacent but unrelated as far as this class goes. Each getter is a
  ''' standalone lookup with its own constant.
  ''' </summary>
  Public ReadOnly Property mylaunchpad As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mylaunchpad)
    End Get
  End Property

  Public ReadOnly Property mytiles As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mytiles)
    End Get
  End Property

  ''' <summary>
  ''' myvisits is the head of a group that also has _filter, _sort, _ernam, _pernr, _ktagr, _ktast
  ''' and _ktaer members, plus dropdown_ twins for ernam and pernr. None of these are derived from
  ''' myvisits here; each is a separate slot that callers must keep consistent themselves.
  ''' </summary>
  Public ReadOnly Property myvisits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits)
    End Get
  End Property

  Public ReadOnly Property myvisits_filter As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_filter)
    End Get
  End Property

  Public ReadOnly Property myvisits_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_sort)
    End Get
  End Property

  ''' <summary>
  ''' sel_visit uses a short prefix unlike the selected_ names elsewhere. It is a separate slot from
  ''' selected_visit_id, selected_visit_number, myvisit and visit, so picking among these by meaning
  ''' has to come from the calling code.
  ''' </summary>
  Public ReadOnly Property sel_visit As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sel_visit)
    End Get
  End Property

  Public ReadOnly Property myvisits_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_ernam)
    End Get
  End Property

  ''' <summary>
  ''' Each ernam or pernr value slot in the visits, inquiries, offers and orders groups has a
  ''' dropdown_ twin with its own constant. This class does nothing to keep a value within its
  ''' dropdown, since the two are just separate lookups.
  ''' </summary>
  Public ReadOnly Property dropdown_myvisits_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_myvisits_ernam)
    End Get
  End Property

  Public ReadOnly Property myvisits_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_myvisits_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_myvisits_pernr)
    End Get
  End Property

  ''' <summary>
  ''' inquirytype and dropdown_inquirytype follow the same value-and-dropdown pattern as the ernam
  ''' and pernr slots. The pattern repeats for offertype and ordertype below, each with separate
  ''' constants.
  ''' </summary>
  Public ReadOnly Property inquirytype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquirytype)
    End Get
  End Property

  Public ReadOnly Property dropdown_inquirytype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_inquirytype)
    End Get
  End Property

  Public ReadOnly Property inquiries_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_inquiries_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_inquiries_ernam)
    End Get
  End Property

  Public ReadOnly Property inquiries_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_inquiries_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_inquiries_pernr)
    End Get
  End Property

  ''' <summary>
  ''' The newinquiries_ ernam and pernr slots are separate from inquiries_ernam and inquiries_pernr
  ''' above. Names differ only by the new prefix, so an edit meant for one set can easily land on
  ''' the other.
  ''' </summary>
  Public ReadOnly Property newinquiries_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_newinquiries_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_newinquiries_ernam)
    End Get
  End Property

  Public ReadOnly Property newinquiries_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_newinquiries_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_newinquiries_pernr)
    End Get
  End Property

  ''' <summary>
  ''' An inquiry selection is held in two slots, selected_inquiry_vbeln and selected_inquiry_number.
  ''' They are independent here, and neither is tied to the standalone vbeln slot near the top of
  ''' the class.
  ''' </summary>
  Public ReadOnly Property selected_inquiry_vbeln As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_inquiry_vbeln)
    End Get
  End Property

  Public ReadOnly Property selected_inquiry_number As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_inquiry_number)
    End Get
  End Property

  ''' <summary>
  ''' The offer group mirrors the inquiry group: a type with its dropdown, ernam and pernr with
  ''' dropdowns, newoffers_ ernam and pernr with dropdowns, and two selected_offer_ slots. Each name
  ''' reaches its own constant.
  ''' </summary>
  Public ReadOnly Property offertype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offertype)
    End Get
  End Property

  Public ReadOnly Property dropdown_offertype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_offertype)
    End Get
  End Property

  Public ReadOnly Property offers_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_offers_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_offers_ernam)
    End Get
  End Property

  Public ReadOnly Property offers_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_offers_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_offers_pernr)
    End Get
  End Property

  Public ReadOnly Property newoffers_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_newoffers_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_newoffers_ernam)
    End Get
  End Property

  Public ReadOnly Property newoffers_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_newoffers_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_newoffers_pernr)
    End Get
  End Property

  Public ReadOnly Property selected_offer_vbeln As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_offer_vbeln)
    End Get
  End Property

  Public ReadOnly Property selected_offer_number As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_offer_number)
    End Get
  End Property

  ''' <summary>
  ''' The order group is smaller than the inquiry and offer groups. It has ordertype, its dropdown,
  ''' orders_ernam with its dropdown and the two selected_order_ slots. There is no orders_pernr and
  ''' no neworders_ernam or neworders_pernr, so code written generically over the three groups must
  ''' not assume those names.
  ''' </summary>
  Public ReadOnly Property ordertype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_ordertype)
    End Get
  End Property

  Public ReadOnly Property dropdown_ordertype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_ordertype)
    End Get
  End Property

  Public ReadOnly Property orders_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_orders_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_orders_ernam)
    End Get
  End Property

  Public ReadOnly Property selected_order_vbeln As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_order_vbeln)
    End Get
  End Property

  Public ReadOnly Property selected_order_number As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_order_number)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_region, dropdown_pstlz and dropdown_ort01 have matching mycustomers_region,
  ''' mycustomers_pstlz and mycustomers_ort01 slots further down. The pairing is by name only;
  ''' nothing here connects the two.
  ''' </summary>
  Public ReadOnly Property dropdown_region As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_region)
    End Get
  End Property

  Public ReadOnly Property dropdown_pstlz As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_pstlz)
    End Get
  End Property

  Public ReadOnly Property dropdown_ort01 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_ort01)
    End Get
  End Property

  ''' <summary>
  ''' The kvgr slots come in numbered sets from 1 to 5: dropdown_kvgrN, dropdown_search_kvgrN,
  ''' search_kvgrN, colhead_kvgrN, label_kvgrN and mycustomers_kvgrN, plus all_tvvNt. That is seven
  ''' sets of five constants. Adding a sixth number means a new property and constant in each set
  ''' that should have it.
  ''' </summary>
  Public ReadOnly Property dropdown_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kvgr1)
    End Get
  End Property

  Public ReadOnly Property dropdown_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kvgr2)
    End Get
  End Property

  Public ReadOnly Property dropdown_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kvgr3)
    End Get
  End Property

  Public ReadOnly Property dropdown_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kvgr4)
    End Get
  End Property

  Public ReadOnly Property dropdown_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_search_kvgr1 to 5 are not the same slots as dropdown_kvgr1 to 5 above. Code that
  ''' fills one dropdown set does not fill the other through this class.
  ''' </summary>
  Public ReadOnly Property dropdown_search_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_search_kvgr1)
    End Get
  End Property

  Public ReadOnly Property dropdown_search_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_search_kvgr2)
    End Get
  End Property

  Public ReadOnly Property dropdown_search_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_search_kvgr3)
    End Get
  End Property

  Public ReadOnly Property dropdown_search_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_search_kvgr4)
    End Get
  End Property

  Public ReadOnly Property dropdown_search_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_search_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' search_kvgr1 to search_kvgr5 hold their own values, separate from both dropdown sets. Any
  ''' relation between a search value and a dropdown has to be kept by the calling code.
  ''' </summary>
  Public ReadOnly Property search_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_kvgr1)
    End Get
  End Property

  Public ReadOnly Property search_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_kvgr2)
    End Get
  End Property

  Public ReadOnly Property search_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_kvgr3)
    End Get
  End Property

  Public ReadOnly Property search_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_kvgr4)
    End Get
  End Property

  Public ReadOnly Property search_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' colhead_kvgr1 to colhead_kvgr5 form another numbered set of five, each read by its own
  ''' constant, with no link to the label_kvgr set that follows.
  ''' </summary>
  Public ReadOnly Property colhead_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_colhead_kvgr1)
    End Get
  End Property

  Public ReadOnly Property colhead_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_colhead_kvgr2)
    End Get
  End Property

  Public ReadOnly Property colhead_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_colhead_kvgr3)
    End Get
  End Property

  Public ReadOnly Property colhead_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_colhead_kvgr4)
    End Get
  End Property

  Public ReadOnly Property colhead_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_colhead_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' label_kvgr1 to label_kvgr5 are separate from colhead_kvgr with the same number. Both sets
  ''' exist side by side, and writing one does not update the other.
  ''' </summary>
  Public ReadOnly Property label_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_label_kvgr1)
    End Get
  End Property

  Public ReadOnly Property label_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_label_kvgr2)
    End Get
  End Property

  Public ReadOnly Property label_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_label_kvgr3)
    End Get
  End Property

  Public ReadOnly Property label_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_label_kvgr4)
    End Get
  End Property

  Public ReadOnly Property label_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_label_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' all_tvv1t to all_tvv5t carry the number in the middle of the name instead of at the end. Code
  ''' that builds the property for number n must place the digit accordingly.
  ''' </summary>
  Public ReadOnly Property all_tvv1t As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_tvv1t)
    End Get
  End Property

  Public ReadOnly Property all_tvv2t As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_tvv2t)
    End Get
  End Property

  Public ReadOnly Property all_tvv3t As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_tvv3t)
    End Get
  End Property

  Public ReadOnly Property all_tvv4t As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_tvv4t)
    End Get
  End Property

  Public ReadOnly Property all_tvv5t As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_tvv5t)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_performance_region, dropdown_region and myperformance_region are three distinct
  ''' slots. Only the names suggest a relation; each getter reads its own constant.
  ''' </summary>
  Public ReadOnly Property dropdown_performance_region As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_performance_region)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_producttype, all_producttypes (plural) and myperformance_producttype each read their
  ''' own constant. Note the plural in the all_ name when pairing it with its constant.
  ''' </summary>
  Public ReadOnly Property dropdown_producttype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_producttype)
    End Get
  End Property

  Public ReadOnly Property all_producttypes As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_producttypes)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_clist is separate from myclist, myclistadmin and the clist level slots. None of them
  ''' is derived from another here.
  ''' </summary>
  Public ReadOnly Property dropdown_clist As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_clist)
    End Get
  End Property

  Public ReadOnly Property mycustomers_region As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_region)
    End Get
  End Property

  Public ReadOnly Property mycustomers_ort01 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_ort01)
    End Get
  End Property

  Public ReadOnly Property mycustomers_pstlz As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_pstlz)
    End Get
  End Property

  Public ReadOnly Property mycustomers_kvgr1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_kvgr1)
    End Get
  End Property

  Public ReadOnly Property mycustomers_kvgr2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_kvgr2)
    End Get
  End Property

  Public ReadOnly Property mycustomers_kvgr3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_kvgr3)
    End Get
  End Property

  Public ReadOnly Property mycustomers_kvgr4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_kvgr4)
    End Get
  End Property

  Public ReadOnly Property mycustomers_kvgr5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_kvgr5)
    End Get
  End Property

  ''' <summary>
  ''' neworders_auart has two helpers in this class, dropdown_neworders_auart and
  ''' all_neworders_auart, plus the value slot neworders_auart further down. All three are separate
  ''' lookups.
  ''' </summary>
  Public ReadOnly Property dropdown_neworders_auart As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_neworders_auart)
    End Get
  End Property

  Public ReadOnly Property all_neworders_auart As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_neworders_auart)
    End Get
  End Property

  Public ReadOnly Property myperformance_region As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_region)
    End Get
  End Property

  Public ReadOnly Property myperformance_producttype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_producttype)
    End Get
  End Property

  ''' <summary>
  ''' mycustomers_ starts the first of five paging groups with the suffixes max_display,
  ''' total_display, display_from, display_to and display_step. The same five appear for
  ''' myperformance, newinquiries, newoffers and neworders. Values are held per list, so setting
  ''' mycustomers_display_from leaves neworders_display_from as it was.
  ''' </summary>
  Public ReadOnly Property mycustomers_max_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_max_display)
    End Get
  End Property

  Public ReadOnly Property mycustomers_total_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_total_display)
    End Get
  End Property

  Public ReadOnly Property mycustomers_display_from As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_display_from)
    End Get
  End Property

  Public ReadOnly Property mycustomers_display_to As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_display_to)
    End Get
  End Property

  Public ReadOnly Property mycustomers_display_step As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_display_step)
    End Get
  End Property

  ''' <summary>
  ''' myperformance repeats the five paging slots. It is also the only list that adds three _cust
  ''' variants below them.
  ''' </summary>
  Public ReadOnly Property myperformance_max_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_max_display)
    End Get
  End Property

  Public ReadOnly Property myperformance_total_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_total_display)
    End Get
  End Property

  Public ReadOnly Property myperformance_display_from As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_display_from)
    End Get
  End Property

  Public ReadOnly Property myperformance_display_to As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_display_to)
    End Get
  End Property

  Public ReadOnly Property myperformance_display_step As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_display_step)
    End Get
  End Property

  ''' <summary>
  ''' The _cust variants exist only for myperformance. Code that treats the paging groups uniformly
  ''' must add these three as a special case.
  ''' </summary>
  Public ReadOnly Property myperformance_display_from_cust As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_display_from_cust)
    End Get
  End Property

  Public ReadOnly Property myperformance_display_to_cust As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_display_to_cust)
    End Get
  End Property

  Public ReadOnly Property myperformance_total_display_cust As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myperformance_total_display_cust)
    End Get
  End Property

  ''' <summary>
  ''' The newinquiries paging slots match the five-slot pattern exactly, with no _cust variants.
  ''' </summary>
  Public ReadOnly Property newinquiries_max_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_max_display)
    End Get
  End Property

  Public ReadOnly Property newinquiries_total_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_total_display)
    End Get
  End Property

  Public ReadOnly Property newinquiries_display_from As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_display_from)
    End Get
  End Property

  Public ReadOnly Property newinquiries_display_to As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_display_to)
    End Get
  End Property

  Public ReadOnly Property newinquiries_display_step As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_display_step)
    End Get
  End Property

  ''' <summary>
  ''' The newoffers paging slots follow the same five suffixes, each with its own constant.
  ''' </summary>
  Public ReadOnly Property newoffers_max_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_max_display)
    End Get
  End Property

  Public ReadOnly Property newoffers_total_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_total_display)
    End Get
  End Property

  Public ReadOnly Property newoffers_display_from As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_display_from)
    End Get
  End Property

  Public ReadOnly Property newoffers_display_to As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_display_to)
    End Get
  End Property

  Public ReadOnly Property newoffers_display_step As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_display_step)
    End Get
  End Property

  ''' <summary>
  ''' The neworders paging slots end the run of five paging groups. Keep any new paging group to the
  ''' same suffixes if code elsewhere builds these names by pattern.
  ''' </summary>
  Public ReadOnly Property neworders_max_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_max_display)
    End Get
  End Property

  Public ReadOnly Property neworders_total_display As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_total_display)
    End Get
  End Property

  Public ReadOnly Property neworders_display_from As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_display_from)
    End Get
  End Property

  Public ReadOnly Property neworders_display_to As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_display_to)
    End Get
  End Property

  Public ReadOnly Property neworders_display_step As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_display_step)
    End Get
  End Property

  ''' <summary>
  ''' visits_years starts the visits filter slots. visits_pernr, visits_parnr, visits_ktaar and
  ''' visits_ernam each have a dropdown_visits_ twin. visits_ktagr, visits_ktast and visits_ktaer
  ''' instead have _ddl and _tab forms, so there is no dropdown_visits_ktagr here.
  ''' </summary>
  Public ReadOnly Property visits_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_years)
    End Get
  End Property

  Public ReadOnly Property visits_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_pernr)
    End Get
  End Property

  Public ReadOnly Property visits_parnr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_parnr)
    End Get
  End Property

  Public ReadOnly Property visits_ktaar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktaar)
    End Get
  End Property

  Public ReadOnly Property visits_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ernam)
    End Get
  End Property

  Public ReadOnly Property dropdown_visits_pernr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_visits_pernr)
    End Get
  End Property

  Public ReadOnly Property dropdown_visits_parnr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_visits_parnr)
    End Get
  End Property

  Public ReadOnly Property dropdown_visits_ktaar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_visits_ktaar)
    End Get
  End Property

  Public ReadOnly Property dropdown_visits_ernam As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_visits_ernam)
    End Get
  End Property

  ''' <summary>
  ''' visits_ktagr, visits_ktast and visits_ktaer are repeated with a myvisits_ prefix just below.
  ''' The two sets are separate slots, so filters set under one prefix are not seen under the other.
  ''' </summary>
  Public ReadOnly Property visits_ktagr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktagr)
    End Get
  End Property

  Public ReadOnly Property visits_ktast As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktast)
    End Get
  End Property

  Public ReadOnly Property visits_ktaer As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktaer)
    End Get
  End Property

  Public ReadOnly Property myvisits_ktagr As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_ktagr)
    End Get
  End Property

  Public ReadOnly Property myvisits_ktast As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_ktast)
    End Get
  End Property

  Public ReadOnly Property myvisits_ktaer As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisits_ktaer)
    End Get
  End Property

  ''' <summary>
  ''' The _ddl suffix is used here where other groups use a dropdown_ prefix. Both are plain
  ''' lookups, and the naming form must match the constant exactly.
  ''' </summary>
  Public ReadOnly Property visits_ktagr_ddl As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktagr_ddl)
    End Get
  End Property

  Public ReadOnly Property visits_ktast_ddl As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktast_ddl)
    End Get
  End Property

  Public ReadOnly Property visits_ktaer_ddl As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktaer_ddl)
    End Get
  End Property

  ''' <summary>
  ''' There are five _tab slots: ktaar, ktaer, ktagr, ktast and ttxit. Their order in the file
  ''' differs from the ktagr, ktast, ktaer order above, which has no effect because each getter
  ''' names its constant directly.
  ''' </summary>
  Public ReadOnly Property visits_ktaar_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktaar_tab)
    End Get
  End Property

  Public ReadOnly Property visits_ktaer_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktaer_tab)
    End Get
  End Property

  Public ReadOnly Property visits_ktagr_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktagr_tab)
    End Get
  End Property

  Public ReadOnly Property visits_ktast_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ktast_tab)
    End Get
  End Property

  Public ReadOnly Property visits_ttxit_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_ttxit_tab)
    End Get
  End Property

  ''' <summary>
  ''' viqmel_input, viqmel_output, iwviqmel_input and iwviqmel_output make two input and output
  ''' pairs. This class does not move data from an input slot to its output slot; that has to happen
  ''' in the code that uses them.
  ''' </summary>
  Public ReadOnly Property viqmel_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_viqmel_input)
    End Get
  End Property

  Public ReadOnly Property viqmel_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_viqmel_output)
    End Get
  End Property

  Public ReadOnly Property iwviqmel_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_iwviqmel_input)
    End Get
  End Property

  Public ReadOnly Property iwviqmel_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_iwviqmel_output)
    End Get
  End Property

  Public ReadOnly Property stats001_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001_input)
    End Get
  End Property

  Public ReadOnly Property stats001_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_stats001_output)
    End Get
  End Property

  ''' <summary>
  ''' The performance_ sales, complaints and visits slots form three input and output pairs. Like
  ''' every pair here, they are just two separate lookups.
  ''' </summary>
  Public ReadOnly Property performance_sales_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_sales_input)
    End Get
  End Property

  Public ReadOnly Property performance_sales_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_sales_output)
    End Get
  End Property

  Public ReadOnly Property performance_complaints_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_complaints_input)
    End Get
  End Property

  Public ReadOnly Property performance_complaints_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_complaints_output)
    End Get
  End Property

  Public ReadOnly Property performance_visits_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_visits_input)
    End Get
  End Property

  Public ReadOnly Property performance_visits_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_performance_visits_output)
    End Get
  End Property

  ''' <summary>
  ''' newinquiries and newoffers each have four slots: the list, a db slot, _years and _sort.
  ''' neworders differs: it has db, days, minvalue, auart and sort but no _years. Generic code over
  ''' the three must not assume a neworders_years property.
  ''' </summary>
  Public ReadOnly Property newinquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries)
    End Get
  End Property

  Public ReadOnly Property newinquiriesdb As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiriesdb)
    End Get
  End Property

  Public ReadOnly Property newinquiries_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_years)
    End Get
  End Property

  Public ReadOnly Property newinquiries_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newinquiries_sort)
    End Get
  End Property

  Public ReadOnly Property newoffers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers)
    End Get
  End Property

  Public ReadOnly Property newoffersdb As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffersdb)
    End Get
  End Property

  Public ReadOnly Property newoffers_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_years)
    End Get
  End Property

  Public ReadOnly Property newoffers_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newoffers_sort)
    End Get
  End Property

  Public ReadOnly Property neworders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders)
    End Get
  End Property

  Public ReadOnly Property newordersdb As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newordersdb)
    End Get
  End Property

  ''' <summary>
  ''' neworders_days and neworders_minvalue have no counterpart for newinquiries or newoffers in
  ''' this class.
  ''' </summary>
  Public ReadOnly Property neworders_days As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_days)
    End Get
  End Property

  Public ReadOnly Property neworders_minvalue As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_minvalue)
    End Get
  End Property

  Public ReadOnly Property neworders_auart As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_auart)
    End Get
  End Property

  Public ReadOnly Property neworders_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_neworders_sort)
    End Get
  End Property

  ''' <summary>
  ''' admlist_input, admlist_output, userlist_input and userlist_output are two more input and
  ''' output pairs, each reading its own constant.
  ''' </summary>
  Public ReadOnly Property admlist_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_admlist_input)
    End Get
  End Property

  Public ReadOnly Property admlist_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_admlist_output)
    End Get
  End Property

  Public ReadOnly Property userlist_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_userlist_input)
    End Get
  End Property

  Public ReadOnly Property userlist_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_userlist_output)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_customersearch_countries has no all_ partner here, while bracos and brschs each pair
  ''' a dropdown with an all_ slot. Code that fills each dropdown from its all_ slot by pattern
  ''' needs a separate path for countries.
  ''' </summary>
  Public ReadOnly Property dropdown_customersearch_countries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_customersearch_countries)
    End Get
  End Property

  Public ReadOnly Property dropdown_customersearch_bracos As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_customersearch_bracos)
    End Get
  End Property

  Public ReadOnly Property all_bracos As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_bracos)
    End Get
  End Property

  Public ReadOnly Property dropdown_customersearch_brschs As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_customersearch_brschs)
    End Get
  End Property

  Public ReadOnly Property all_brschs As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_all_brschs)
    End Get
  End Property

  ''' <summary>
  ''' orders_input and orders_output are separate from the orders slot, orders_head, orders_years
  ''' and orders_sort further on. Similar stems do not share data through this class.
  ''' </summary>
  Public ReadOnly Property orders_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_input)
    End Get
  End Property

  Public ReadOnly Property orders_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_output)
    End Get
  End Property

  Public ReadOnly Property orderpos_detail_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderpos_detail_input)
    End Get
  End Property

  Public ReadOnly Property orderpos_detail_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderpos_detail_output)
    End Get
  End Property

  ''' <summary>
  ''' The orderpos_ docflow pair sits next to the orderpos_ detail pair. orderpos_conditions, much
  ''' further down, is a fifth orderpos_ slot with no input or output suffix.
  ''' </summary>
  Public ReadOnly Property orderpos_docflow_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderpos_docflow_input)
    End Get
  End Property

  Public ReadOnly Property orderpos_docflow_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderpos_docflow_output)
    End Get
  End Property

  Public ReadOnly Property vbaktext_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_vbaktext_input)
    End Get
  End Property

  Public ReadOnly Property vbaktext_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_vbaktext_output)
    End Get
  End Property

  Public ReadOnly Property vpersons As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_vpersons)
    End Get
  End Property

  ''' <summary>
  ''' openitems1 and openitems2 are separate lists. _sort and _total exist only for openitems2, and
  ''' openitems_selection has no number. pdf_openitems_selection further down is a different
  ''' constant from openitems_selection.
  ''' </summary>
  Public ReadOnly Property openitems1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_openitems1)
    End Get
  End Property

  Public ReadOnly Property openitems2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_openitems2)
    End Get
  End Property

  Public ReadOnly Property openitems_selection As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_openitems_selection)
    End Get
  End Property

  Public ReadOnly Property openitems2_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_openitems2_sort)
    End Get
  End Property

  Public ReadOnly Property openitems2_total As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_openitems2_total)
    End Get
  End Property

  ''' <summary>
  ''' contacts_input and contacts_output use the plural, while contact_details_input and
  ''' contact_details_output use the singular. The contacts list slot further down is separate
  ''' again.
  ''' </summary>
  Public ReadOnly Property contacts_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts_input)
    End Get
  End Property

  Public ReadOnly Property contacts_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts_output)
    End Get
  End Property

  Public ReadOnly Property contact_details_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_details_input)
    End Get
  End Property

  Public ReadOnly Property contact_details_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_details_output)
    End Get
  End Property

  ''' <summary>
  ''' attachments_input and attachments_output are separate from the single attachment slot and from
  ''' each per-entity attachments slot. None of these feed one another through this class.
  ''' </summary>
  Public ReadOnly Property attachments_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_attachments_input)
    End Get
  End Property

  Public ReadOnly Property attachments_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_attachments_output)
    End Get
  End Property

  ''' <summary>
  ''' customerpartners here has no underscore, unlike customer_partners near the top. Both names
  ''' exist with their own constants, so the underscore decides which slot is read.
  ''' </summary>
  Public ReadOnly Property customerpartners_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerpartners_input)
    End Get
  End Property

  Public ReadOnly Property customerpartners_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerpartners_output)
    End Get
  End Property

  Public ReadOnly Property customerpartners As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerpartners)
    End Get
  End Property

  ''' <summary>
  ''' customerrelationships has the same three-slot form as customerpartners: input, output and the
  ''' plain name, each a separate lookup.
  ''' </summary>
  Public ReadOnly Property customerrelationships_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerrelationships_input)
    End Get
  End Property

  Public ReadOnly Property customerrelationships_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerrelationships_output)
    End Get
  End Property

  Public ReadOnly Property customerrelationships As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerrelationships)
    End Get
  End Property

  Public ReadOnly Property customer_additionalinfo_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customer_additionalinfo_changelevel)
    End Get
  End Property

  Public ReadOnly Property dd04ttab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dd04ttab)
    End Get
  End Property

  ''' <summary>
  ''' The mycustomers_ map and roundtrip slots hold separate values: map, addresses, image,
  ''' selection input, mode and levels. The four roundtrip_start fields for country, city, street
  ''' and plz are kept apart, and this class does not combine them into one address.
  ''' </summary>
  Public ReadOnly Property mycustomers_googlemap As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_googlemap)
    End Get
  End Property

  Public ReadOnly Property mycustomers_googlemap_addresses As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_googlemap_addresses)
    End Get
  End Property

  Public ReadOnly Property mycustomers_googlemap_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_googlemap_changelevel)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_addresses As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_addresses)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_changelevel)
    End Get
  End Property

  Public ReadOnly Property mycustomers_googleimg As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_googleimg)
    End Get
  End Property

  Public ReadOnly Property mycustomers_googlemapselectioninput As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_googlemapselectioninput)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtripmode As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtripmode)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_startcountry As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_startcountry)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_startcity As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_startcity)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_startstreet As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_startstreet)
    End Get
  End Property

  Public ReadOnly Property mycustomers_roundtrip_startplz As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_roundtrip_startplz)
    End Get
  End Property

  ''' <summary>
  ''' material, materials and matnr are three distinct slots. The shorter mat prefix in matstocks
  ''' and matpositions is also its own set, not a shorthand for material.
  ''' </summary>
  Public ReadOnly Property material As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material)
    End Get
  End Property

  Public ReadOnly Property materials_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_input)
    End Get
  End Property

  Public ReadOnly Property materials_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_output)
    End Get
  End Property

  Public ReadOnly Property materials As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials)
    End Get
  End Property

  ''' <summary>
  ''' matpositions has input, output, the plain list and a diagram slot. Each is read on its own,
  ''' with nothing derived from the list here.
  ''' </summary>
  Public ReadOnly Property matstocks As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matstocks)
    End Get
  End Property

  Public ReadOnly Property matpositions_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matpositions_input)
    End Get
  End Property

  Public ReadOnly Property matpositions_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matpositions_output)
    End Get
  End Property

  Public ReadOnly Property matpositions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matpositions)
    End Get
  End Property

  Public ReadOnly Property matpositions_diagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_matpositions_diagram)
    End Get
  End Property

  ''' <summary>
  ''' materialsearch, materialsearch2 and materialsearch3 are three numbered slots with no zero or
  ''' one. materialsearch and materialpriceconditions are the only stems in this class with both a
  ''' _changelevel and an _updatelevel slot, so code handling one level must decide separately
  ''' whether the other applies.
  ''' </summary>
  Public ReadOnly Property materialsearch As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsearch)
    End Get
  End Property

  Public ReadOnly Property materialsearch2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsearch2)
    End Get
  End Property

  Public ReadOnly Property materialsearch3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsearch3)
    End Get
  End Property

  Public ReadOnly Property materialsearch_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsearch_changelevel)
    End Get
  End Property

  Public ReadOnly Property materialsearch_updatelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsearch_updatelevel)
    End Get
  End Property

  ''' <summary>
  ''' material_searchtext, material_searchtype and material_searchcomment put material before
  ''' search, unlike materialsearch above. They are separate slots and share nothing with
  ''' materialsearch through this class.
  ''' </summary>
  Public ReadOnly Property material_searchtext As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material_searchtext)
    End Get
  End Property

  Public ReadOnly Property material_searchtype As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material_searchtype)
    End Get
  End Property

  Public ReadOnly Property material_searchcomment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material_searchcomment)
    End Get
  End Property

  Public ReadOnly Property materials_from_orders_displayed As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_from_orders_displayed)
    End Get
  End Property

  Public ReadOnly Property materialpriceconditions_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialpriceconditions_changelevel)
    End Get
  End Property

  Public ReadOnly Property materialpriceconditions_updatelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialpriceconditions_updatelevel)
    End Get
  End Property

  ''' <summary>
  ''' material_bom_heads and material_bom_components pair up the same way as equipment_bom_heads and
  ''' equipment_bom_components further down. The two pairs are independent.
  ''' </summary>
  Public ReadOnly Property material_bom_heads As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material_bom_heads)
    End Get
  End Property

  Public ReadOnly Property material_bom_components As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_material_bom_components)
    End Get
  End Property

  ''' <summary>
  ''' materials_years, materials_count and materials_sort each have a pdf_ twin further down, as do
  ''' orders, offers and inquiries for years and sort. The pdf_ versions use different constants, so
  ''' a value set here is not seen through the pdf_ property.
  ''' </summary>
  Public ReadOnly Property materials_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_years)
    End Get
  End Property

  Public ReadOnly Property materials_count As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_count)
    End Get
  End Property

  Public ReadOnly Property materials_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materials_sort)
    End Get
  End Property

  Public ReadOnly Property orders_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_years)
    End Get
  End Property

  Public ReadOnly Property orders_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_sort)
    End Get
  End Property

  Public ReadOnly Property offers_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_years)
    End Get
  End Property

  Public ReadOnly Property offers_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_sort)
    End Get
  End Property

  Public ReadOnly Property inquiries_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_years)
    End Get
  End Property

  Public ReadOnly Property inquiries_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_sort)
    End Get
  End Property

  Public ReadOnly Property myspesenbeleg As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myspesenbeleg)
    End Get
  End Property

  Public ReadOnly Property rfcmessages As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfcmessages)
    End Get
  End Property

  Public ReadOnly Property htmlbasic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_htmlbasic)
    End Get
  End Property

  ''' <summary>
  ''' mycontact and myvisit are singular and separate from contacts, myvisits and the visit slots.
  ''' Choose them by exact name, since each compiles as a Slot anywhere.
  ''' </summary>
  Public ReadOnly Property mycontact As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycontact)
    End Get
  End Property

  Public ReadOnly Property myvisit As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisit)
    End Get
  End Property

  ''' <summary>
  ''' visit_details to visit_print are nine visit_ slots in one run. visit_update, near the top of
  ''' the class, is another visit_ slot kept apart from this run.
  ''' </summary>
  Public ReadOnly Property visit_details As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_details)
    End Get
  End Property

  Public ReadOnly Property visit_attendees As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_attendees)
    End Get
  End Property

  Public ReadOnly Property visit_attributes As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_attributes)
    End Get
  End Property

  Public ReadOnly Property visit_admin As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_admin)
    End Get
  End Property

  Public ReadOnly Property visit_status As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_status)
    End Get
  End Property

  Public ReadOnly Property visit_texts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_texts)
    End Get
  End Property

  Public ReadOnly Property visit_change As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_change)
    End Get
  End Property

  Public ReadOnly Property visit_createnext As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_createnext)
    End Get
  End Property

  Public ReadOnly Property visit_print As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_print)
    End Get
  End Property

  ''' <summary>
  ''' Three visit-related level slots are placed together here: visit_details_changelevel,
  ''' visitingtimes_changelevel and visitcustomerinfo_changelevel. Each differs in stem, not just
  ''' suffix.
  ''' </summary>
  Public ReadOnly Property visit_details_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visit_details_changelevel)
    End Get
  End Property

  Public ReadOnly Property visitingtimes_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitingtimes_changelevel)
    End Get
  End Property

  Public ReadOnly Property visitcustomerinfo_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitcustomerinfo_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' Visits and contacts store a selection as _id plus _number. Inquiries, offers and orders use
  ''' _vbeln plus _number instead. Code that handles selections generically must choose the first
  ''' part of the name by kind.
  ''' </summary>
  Public ReadOnly Property selected_visit_id As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_visit_id)
    End Get
  End Property

  Public ReadOnly Property selected_visit_number As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_visit_number)
    End Get
  End Property

  Public ReadOnly Property mycustomer_details As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomer_details)
    End Get
  End Property

  Public ReadOnly Property mycustomer_details_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomer_details_changelevel)
    End Get
  End Property

  Public ReadOnly Property mycustomer_performance_details As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomer_performance_details)
    End Get
  End Property

  Public ReadOnly Property mycustomer_performance_details_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomer_performance_details_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' mycustomerinquiry, mycustomeroffer and mycustomerorder are singular, separate from the
  ''' inquiries, offers and orders list slots, and separate from the selected_ slots above.
  ''' </summary>
  Public ReadOnly Property mycustomerinquiry As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomerinquiry)
    End Get
  End Property

  Public ReadOnly Property mycustomeroffer As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomeroffer)
    End Get
  End Property

  Public ReadOnly Property mycustomerorder As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomerorder)
    End Get
  End Property

  Public ReadOnly Property mymaterialorder As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mymaterialorder)
    End Get
  End Property

  Public ReadOnly Property mycomplete_operation As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycomplete_operation)
    End Get
  End Property

  ''' <summary>
  ''' component_materialorder and component_complete_operation repeat the stems of mymaterialorder
  ''' and mycomplete_operation with a different prefix. They are separate constants.
  ''' </summary>
  Public ReadOnly Property component_materialorder As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_component_materialorder)
    End Get
  End Property

  Public ReadOnly Property component_complete_operation As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_component_complete_operation)
    End Get
  End Property

  Public ReadOnly Property sapkna1_search As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapkna1_search)
    End Get
  End Property

  ''' <summary>
  ''' mydebitors, mydebitors_sort and mydebitor (singular, a few lines down) are three distinct
  ''' slots. searchdebitor near the end of the class is a fourth.
  ''' </summary>
  Public ReadOnly Property mydebitors As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mydebitors)
    End Get
  End Property

  Public ReadOnly Property mydebitors_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mydebitors_sort)
    End Get
  End Property

  ''' <summary>
  ''' customerselection and customerselection2 are numbered from none to 2, with no
  ''' customerselection1. materialselection has no numbered twin.
  ''' </summary>
  Public ReadOnly Property customerselection As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerselection)
    End Get
  End Property

  Public ReadOnly Property customerselection2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerselection2)
    End Get
  End Property

  Public ReadOnly Property materialselection As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialselection)
    End Get
  End Property

  Public ReadOnly Property mydebitor As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mydebitor)
    End Get
  End Property

  Public ReadOnly Property mydebitor_details_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mydebitor_details_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' classification_value_0 to _9, dropdown_classification_0 to _9 and classification_atinn_0 to _9
  ''' are three sets of ten. Index n in one set and index n in another are separate constants, and
  ''' this class does not keep them aligned. Code looping over n must map each index to three
  ''' properties itself.
  ''' </summary>
  Public ReadOnly Property classification_value_0 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_0)
    End Get
  End Property

  Public ReadOnly Property classification_value_1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_1)
    End Get
  End Property

  Public ReadOnly Property classification_value_2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_2)
    End Get
  End Property

  Public ReadOnly Property classification_value_3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_3)
    End Get
  End Property

  Public ReadOnly Property classification_value_4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_4)
    End Get
  End Property

  Public ReadOnly Property classification_value_5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_5)
    End Get
  End Property

  Public ReadOnly Property classification_value_6 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_6)
    End Get
  End Property

  Public ReadOnly Property classification_value_7 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_7)
    End Get
  End Property

  Public ReadOnly Property classification_value_8 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_8)
    End Get
  End Property

  ''' <summary>
  ''' Last classification value. As with report_option, numbering runs 0 to 9, so an index from a
  ''' 1-based list must be reduced by one before choosing a property.
  ''' </summary>
  Public ReadOnly Property classification_value_9 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_value_9)
    End Get
  End Property

  ''' <summary>
  ''' The dropdown set for classification uses the digit after dropdown_classification_, not after a
  ''' value name. Build names carefully if any code forms them as strings.
  ''' </summary>
  Public ReadOnly Property dropdown_classification_0 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_0)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_1)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_2)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_3)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_4)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_5)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_6 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_6)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_7 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_7)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_8 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_8)
    End Get
  End Property

  Public ReadOnly Property dropdown_classification_9 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_classification_9)
    End Get
  End Property

  ''' <summary>
  ''' classification_atinn_0 to _9 close the third parallel set of ten. Adding an index means adding
  ''' one property and one constant to each of the three sets.
  ''' </summary>
  Public ReadOnly Property classification_atinn_0 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_0)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_1)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_2)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_3)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_4)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_5)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_6 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_6)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_7 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_7)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_8 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_8)
    End Get
  End Property

  Public ReadOnly Property classification_atinn_9 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_classification_atinn_9)
    End Get
  End Property

  Public ReadOnly Property sapm_vknka As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sapm_vknka)
    End Get
  End Property

  Public ReadOnly Property contacts_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts_html)
    End Get
  End Property

  ''' <summary>
  ''' salesareas, active_salesarea and salesareas_sort are separate. The active choice is its own
  ''' slot, not a position inside salesareas, as far as this class shows.
  ''' </summary>
  Public ReadOnly Property salesareas As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_salesareas)
    End Get
  End Property

  Public ReadOnly Property active_salesarea As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_active_salesarea)
    End Get
  End Property

  Public ReadOnly Property salesareas_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_salesareas_sort)
    End Get
  End Property

  Public ReadOnly Property mycompany As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycompany)
    End Get
  End Property

  Public ReadOnly Property mysalesoffice As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mysalesoffice)
    End Get
  End Property

  ''' <summary>
  ''' rfccont, rfcsales and rfcmaterial have no underscore. rfc_input, rfc_output and the _text pair
  ''' further down have one. Both spellings exist, each with its own constant.
  ''' </summary>
  Public ReadOnly Property rfccont As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfccont)
    End Get
  End Property

  Public ReadOnly Property rfcsales As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfcsales)
    End Get
  End Property

  Public ReadOnly Property rfcmaterial As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfcmaterial)
    End Get
  End Property

  ''' <summary>
  ''' mycustomers has many siblings here: _all, _all_start, _performance, _performance_all,
  ''' _performance_average and _temp, plus input, output, sort, filter, read and rebuild slots
  ''' further on. Each reads its own constant, and mycustomers_rebuild is not part of the rebuild_
  ''' group.
  ''' </summary>
  Public ReadOnly Property mycustomers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers)
    End Get
  End Property

  Public ReadOnly Property mycustomers_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_all)
    End Get
  End Property

  Public ReadOnly Property mycustomers_all_start As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_all_start)
    End Get
  End Property

  Public ReadOnly Property mycustomers_performance As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_performance)
    End Get
  End Property

  Public ReadOnly Property mycustomers_performance_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_performance_all)
    End Get
  End Property

  Public ReadOnly Property mycustomers_performance_average As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_performance_average)
    End Get
  End Property

  Public ReadOnly Property mycustomers_temp As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_temp)
    End Get
  End Property

  ''' <summary>
  ''' dropdown_kunnr_all and dropdown_kunnr_filter have a third sibling, dropdown_kunnr_calendar,
  ''' further down. All three are independent slots.
  ''' </summary>
  Public ReadOnly Property dropdown_kunnr_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kunnr_all)
    End Get
  End Property

  Public ReadOnly Property dropdown_kunnr_filter As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kunnr_filter)
    End Get
  End Property

  ''' <summary>
  ''' customerhierarchy has five slots: view, all, html, input and output. No one of them is
  ''' computed from another here.
  ''' </summary>
  Public ReadOnly Property customerhierarchy_view As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerhierarchy_view)
    End Get
  End Property

  Public ReadOnly Property customerhierarchy_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerhierarchy_all)
    End Get
  End Property

  Public ReadOnly Property customerhierarchy_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerhierarchy_html)
    End Get
  End Property

  Public ReadOnly Property customerhierarchy_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerhierarchy_input)
    End Get
  End Property

  Public ReadOnly Property customerhierarchy_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerhierarchy_output)
    End Get
  End Property

  ''' <summary>
  ''' mycontactscalendar and mycontactscalendar2 are two separate slots. The second does not extend
  ''' or back the first through this class.
  ''' </summary>
  Public ReadOnly Property mycontactscalendar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycontactscalendar)
    End Get
  End Property

  Public ReadOnly Property mycontactscalendar2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycontactscalendar2)
    End Get
  End Property

  Public ReadOnly Property dropdown_kunnr_calendar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_dropdown_kunnr_calendar)
    End Get
  End Property

  Public ReadOnly Property search_calendar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_search_calendar)
    End Get
  End Property

  ''' <summary>
  ''' myvisitscalendar heads nine slots with that prefix: changelevel, fromdate, todate, view, upd,
  ''' newcount, input and output. calendar_update_count, calendar_actionparameter and
  ''' calendar_pickdate follow without the prefix, and their names give no link to a particular
  ''' calendar.
  ''' </summary>
  Public ReadOnly Property myvisitscalendar As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_changelevel)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_fromdate As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_fromdate)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_todate As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_todate)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_view As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_view)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_upd As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_upd)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_newcount As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_newcount)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_input)
    End Get
  End Property

  Public ReadOnly Property myvisitscalendar_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitscalendar_output)
    End Get
  End Property

  Public ReadOnly Property calendar_update_count As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_calendar_update_count)
    End Get
  End Property

  Public ReadOnly Property calendar_actionparameter As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_calendar_actionparameter)
    End Get
  End Property

  Public ReadOnly Property calendar_pickdate As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_calendar_pickdate)
    End Get
  End Property

  ''' <summary>
  ''' mycustomers_input and mycustomers_output join the mycustomers family here, next to its sort,
  ''' performance_sort, filter, read, all_read and rebuild slots. Each property reaches a separate
  ''' constant.
  ''' </summary>
  Public ReadOnly Property mycustomers_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_input)
    End Get
  End Property

  Public ReadOnly Property mycustomers_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_output)
    End Get
  End Property

  Public ReadOnly Property mycustomers_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_sort)
    End Get
  End Property

  Public ReadOnly Property mycustomers_performance_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_performance_sort)
    End Get
  End Property

  Public ReadOnly Property mycustomers_filter As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_filter)
    End Get
  End Property

  Public ReadOnly Property mycustomers_read As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_read)
    End Get
  End Property

  Public ReadOnly Property mycustomers_all_read As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_all_read)
    End Get
  End Property

  Public ReadOnly Property mycustomers_rebuild As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomers_rebuild)
    End Get
  End Property

  ''' <summary>
  ''' This diagram level slot is placed with the mycustomers slots rather than with the other
  ''' diagram_ level slots near the end of the class. Position in the file does not affect the
  ''' lookup.
  ''' </summary>
  Public ReadOnly Property diagram_customersperformance_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_customersperformance_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' contacts, newcontact, contact_note and contacts_sort mix singular and plural stems. Each is a
  ''' separate slot.
  ''' </summary>
  Public ReadOnly Property contacts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts)
    End Get
  End Property

  Public ReadOnly Property newcontact As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_newcontact)
    End Get
  End Property

  Public ReadOnly Property contact_note As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_note)
    End Get
  End Property

  Public ReadOnly Property contacts_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts_sort)
    End Get
  End Property

  ''' <summary>
  ''' Most entities here get three attachment slots: a list, a my-prefixed single item and a
  ''' _changelevel slot. This applies to material, equipment, visit, complaint, notification,
  ''' contract, agreement, inquiry, offer, order and campaign. Customer attachments have only the
  ''' list and the single item, so generic code must not expect customerattachments_changelevel.
  ''' </summary>
  Public ReadOnly Property customerattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerattachments)
    End Get
  End Property

  Public ReadOnly Property mycustomerattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomerattachment)
    End Get
  End Property

  ''' <summary>
  ''' materialattachments is the first full triplet. The pattern repeats with only the entity word
  ''' changed, so adding an entity takes three properties and three constants.
  ''' </summary>
  Public ReadOnly Property materialattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialattachments)
    End Get
  End Property

  Public ReadOnly Property mymaterialattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mymaterialattachment)
    End Get
  End Property

  Public ReadOnly Property materialattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property equipmentattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentattachments)
    End Get
  End Property

  Public ReadOnly Property myequipmentattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myequipmentattachment)
    End Get
  End Property

  Public ReadOnly Property equipmentattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property visitattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitattachments)
    End Get
  End Property

  Public ReadOnly Property myvisitattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myvisitattachment)
    End Get
  End Property

  Public ReadOnly Property visitattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property complaintattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_complaintattachments)
    End Get
  End Property

  Public ReadOnly Property mycomplaintattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycomplaintattachment)
    End Get
  End Property

  Public ReadOnly Property complaintattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_complaintattachments_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' allactivities and myactivity have two level slots, one for the list and one for the detail,
  ''' with different stems: allactivities_changelevel and activity_detail_changelevel.
  ''' </summary>
  Public ReadOnly Property allactivities As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allactivities)
    End Get
  End Property

  Public ReadOnly Property myactivity As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myactivity)
    End Get
  End Property

  Public ReadOnly Property allactivities_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allactivities_changelevel)
    End Get
  End Property

  Public ReadOnly Property activity_detail_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_activity_detail_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' The campaign slots split into a campaigns set and an allcampaigns set, each with sort and
  ''' level slots. campaign2_detail_changelevel is a numbered twin of campaign_detail_changelevel
  ''' and has its own constant.
  ''' </summary>
  Public ReadOnly Property campaigns As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaigns)
    End Get
  End Property

  Public ReadOnly Property campaigns_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaigns_sort)
    End Get
  End Property

  Public ReadOnly Property mycampaign As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycampaign)
    End Get
  End Property

  Public ReadOnly Property campaigns_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaigns_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaign_detail_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaign_detail_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaign2_detail_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaign2_detail_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaign_total_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaign_total_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaign_total_customers_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaign_total_customers_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaign_longtext_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaign_longtext_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaigncustomerinfo_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaigncustomerinfo_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaigncustomerlist_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaigncustomerlist_sort)
    End Get
  End Property

  Public ReadOnly Property allcampaigns As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaigns)
    End Get
  End Property

  Public ReadOnly Property allcampaigns_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaigns_sort)
    End Get
  End Property

  Public ReadOnly Property allcampaigns_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaigns_changelevel)
    End Get
  End Property

  Public ReadOnly Property allcampaign_detail_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaign_detail_changelevel)
    End Get
  End Property

  Public ReadOnly Property allcampaign_longtext_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaign_longtext_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' allcampaigns_interval and allcampaigns_search exist only under the allcampaigns prefix. The
  ''' campaigns set has no matching slots.
  ''' </summary>
  Public ReadOnly Property allcampaigns_interval As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaigns_interval)
    End Get
  End Property

  Public ReadOnly Property allcampaigns_search As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allcampaigns_search)
    End Get
  End Property

  Public ReadOnly Property notificationattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_notificationattachments)
    End Get
  End Property

  Public ReadOnly Property mynotificationattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mynotificationattachment)
    End Get
  End Property

  Public ReadOnly Property notificationattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_notificationattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property contractattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contractattachments)
    End Get
  End Property

  Public ReadOnly Property mycontractattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycontractattachment)
    End Get
  End Property

  Public ReadOnly Property contractattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contractattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property agreementattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreementattachments)
    End Get
  End Property

  Public ReadOnly Property myagreementattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myagreementattachment)
    End Get
  End Property

  Public ReadOnly Property agreementattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreementattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property inquiryattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiryattachments)
    End Get
  End Property

  Public ReadOnly Property myinquiryattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myinquiryattachment)
    End Get
  End Property

  Public ReadOnly Property inquiryattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiryattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property offerattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offerattachments)
    End Get
  End Property

  Public ReadOnly Property myofferattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myofferattachment)
    End Get
  End Property

  Public ReadOnly Property offerattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offerattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property orderattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderattachments)
    End Get
  End Property

  Public ReadOnly Property myorderattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myorderattachment)
    End Get
  End Property

  Public ReadOnly Property orderattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property campaignattachments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaignattachments)
    End Get
  End Property

  Public ReadOnly Property mycampaignattachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycampaignattachment)
    End Get
  End Property

  Public ReadOnly Property campaignattachments_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_campaignattachments_changelevel)
    End Get
  End Property

  Public ReadOnly Property attachment As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_attachment)
    End Get
  End Property

  ''' <summary>
  ''' contact_detail_visits and contact_detail_texts use detail, while contact_details_changelevel
  ''' uses details. The one letter decides which constant is read, so copy names exactly.
  ''' </summary>
  Public ReadOnly Property contact_detail_visits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_detail_visits)
    End Get
  End Property

  Public ReadOnly Property contact_detail_texts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_detail_texts)
    End Get
  End Property

  Public ReadOnly Property contact_details_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_details_changelevel)
    End Get
  End Property

  Public ReadOnly Property contact_all_texts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_all_texts)
    End Get
  End Property

  Public ReadOnly Property contact_all_texts_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contact_all_texts_changelevel)
    End Get
  End Property

  Public ReadOnly Property selected_contact_id As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_contact_id)
    End Get
  End Property

  Public ReadOnly Property selected_contact_number As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_selected_contact_number)
    End Get
  End Property

  Public ReadOnly Property premv_tab As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_premv_tab)
    End Get
  End Property

  ''' <summary>
  ''' sales stands alone. It is followed by three list pairs, allorders and orders, alloffers and
  ''' offers, allinquiries and inquiries. In each pair the two slots are independent lookups.
  ''' </summary>
  Public ReadOnly Property sales As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_sales)
    End Get
  End Property

  Public ReadOnly Property allorders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allorders)
    End Get
  End Property

  Public ReadOnly Property orders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders)
    End Get
  End Property

  Public ReadOnly Property alloffers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_alloffers)
    End Get
  End Property

  Public ReadOnly Property offers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers)
    End Get
  End Property

  Public ReadOnly Property allinquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_allinquiries)
    End Get
  End Property

  Public ReadOnly Property inquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries)
    End Get
  End Property

  ''' <summary>
  ''' leads_input, leads_output and leads follow the input, output and list pattern used elsewhere
  ''' in the class.
  ''' </summary>
  Public ReadOnly Property leads_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_leads_input)
    End Get
  End Property

  Public ReadOnly Property leads_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_leads_output)
    End Get
  End Property

  Public ReadOnly Property leads As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_leads)
    End Get
  End Property

  ''' <summary>
  ''' position_detail stands on its own. order, offer and inquiry each get _detail, _conditions and
  ''' _partner slots. orderpos_conditions exists only for orders, with no offerpos or inquirypos
  ''' counterpart.
  ''' </summary>
  Public ReadOnly Property position_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_position_detail)
    End Get
  End Property

  Public ReadOnly Property order_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_detail)
    End Get
  End Property

  Public ReadOnly Property order_conditions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_conditions)
    End Get
  End Property

  Public ReadOnly Property order_partner As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_partner)
    End Get
  End Property

  Public ReadOnly Property orderpos_conditions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderpos_conditions)
    End Get
  End Property

  Public ReadOnly Property offer_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_detail)
    End Get
  End Property

  Public ReadOnly Property offer_conditions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_conditions)
    End Get
  End Property

  Public ReadOnly Property offer_partner As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_partner)
    End Get
  End Property

  Public ReadOnly Property inquiry_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_detail)
    End Get
  End Property

  Public ReadOnly Property inquiry_conditions As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_conditions)
    End Get
  End Property

  Public ReadOnly Property inquiry_partner As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_partner)
    End Get
  End Property

  ''' <summary>
  ''' order, offer and inquiry each have a _texts_html slot and a _texts_changelevel slot. The
  ''' _docflow_ slots below repeat the same two-slot pattern.
  ''' </summary>
  Public ReadOnly Property order_texts_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_texts_html)
    End Get
  End Property

  Public ReadOnly Property order_texts_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_texts_changelevel)
    End Get
  End Property

  Public ReadOnly Property offer_texts_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_texts_html)
    End Get
  End Property

  Public ReadOnly Property offer_texts_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_texts_changelevel)
    End Get
  End Property

  Public ReadOnly Property inquiry_texts_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_texts_html)
    End Get
  End Property

  Public ReadOnly Property inquiry_texts_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_texts_changelevel)
    End Get
  End Property

  Public ReadOnly Property order_docflow_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_docflow_html)
    End Get
  End Property

  Public ReadOnly Property order_docflow_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_order_docflow_changelevel)
    End Get
  End Property

  Public ReadOnly Property offer_docflow_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_docflow_html)
    End Get
  End Property

  Public ReadOnly Property offer_docflow_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offer_docflow_changelevel)
    End Get
  End Property

  Public ReadOnly Property inquiry_docflow_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_docflow_html)
    End Get
  End Property

  Public ReadOnly Property inquiry_docflow_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiry_docflow_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' Archive level slots exist for order, offer, inquiry and visit. The four archive slots
  ''' themselves follow right after, each with its own constant.
  ''' </summary>
  Public ReadOnly Property orderarchive_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderarchive_changelevel)
    End Get
  End Property

  Public ReadOnly Property offerarchive_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offerarchive_changelevel)
    End Get
  End Property

  Public ReadOnly Property inquiryarchive_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiryarchive_changelevel)
    End Get
  End Property

  Public ReadOnly Property visitarchive_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitarchive_changelevel)
    End Get
  End Property

  Public ReadOnly Property orderarchive As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orderarchive)
    End Get
  End Property

  Public ReadOnly Property offerarchive As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offerarchive)
    End Get
  End Property

  Public ReadOnly Property inquiryarchive As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiryarchive)
    End Get
  End Property

  Public ReadOnly Property visitarchive As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitarchive)
    End Get
  End Property

  ''' <summary>
  ''' The contracts group has the list, input, output, contract_detail, the contractorders html and
  ''' level pair, and contracts_sort. The detail and orders names use the singular contract.
  ''' </summary>
  Public ReadOnly Property contracts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contracts)
    End Get
  End Property

  Public ReadOnly Property contracts_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contracts_input)
    End Get
  End Property

  Public ReadOnly Property contracts_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contracts_output)
    End Get
  End Property

  Public ReadOnly Property contract_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contract_detail)
    End Get
  End Property

  Public ReadOnly Property contractorders_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contractorders_html)
    End Get
  End Property

  Public ReadOnly Property contractorders_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contractorders_changelevel)
    End Get
  End Property

  Public ReadOnly Property contracts_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contracts_sort)
    End Get
  End Property

  ''' <summary>
  ''' The agreements group matches contracts except that it has agreement_changelevel in place of
  ''' the contractorders pair.
  ''' </summary>
  Public ReadOnly Property agreements As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreements)
    End Get
  End Property

  Public ReadOnly Property agreements_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreements_input)
    End Get
  End Property

  Public ReadOnly Property agreements_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreements_output)
    End Get
  End Property

  Public ReadOnly Property agreement_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreement_detail)
    End Get
  End Property

  Public ReadOnly Property agreement_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreement_changelevel)
    End Get
  End Property

  Public ReadOnly Property agreements_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_agreements_sort)
    End Get
  End Property

  ''' <summary>
  ''' The equipments group adds history and measuring slots and the bom pair. equipmentmeasurings
  ''' has both a plain and an _all slot, which are separate lookups.
  ''' </summary>
  Public ReadOnly Property equipments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipments)
    End Get
  End Property

  Public ReadOnly Property equipments_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipments_sort)
    End Get
  End Property

  Public ReadOnly Property equipments_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipments_input)
    End Get
  End Property

  Public ReadOnly Property equipments_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipments_output)
    End Get
  End Property

  Public ReadOnly Property equipment_detail As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipment_detail)
    End Get
  End Property

  Public ReadOnly Property equipment_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipment_changelevel)
    End Get
  End Property

  Public ReadOnly Property equipmenthistory_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmenthistory_changelevel)
    End Get
  End Property

  Public ReadOnly Property equipmentmeasurings_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentmeasurings_changelevel)
    End Get
  End Property

  Public ReadOnly Property equipmentmeasurings As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentmeasurings)
    End Get
  End Property

  Public ReadOnly Property equipmentmeasurings_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentmeasurings_all)
    End Get
  End Property

  Public ReadOnly Property equipmentmeasuringpoints As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipmentmeasuringpoints)
    End Get
  End Property

  Public ReadOnly Property equipment_bom_heads As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipment_bom_heads)
    End Get
  End Property

  Public ReadOnly Property equipment_bom_components As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_equipment_bom_components)
    End Get
  End Property

  ''' <summary>
  ''' The consignments group uses the singular consignment_changelevel while its other slots are
  ''' plural.
  ''' </summary>
  Public ReadOnly Property consignments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_consignments)
    End Get
  End Property

  Public ReadOnly Property consignments_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_consignments_input)
    End Get
  End Property

  Public ReadOnly Property consignments_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_consignments_output)
    End Get
  End Property

  Public ReadOnly Property consignment_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_consignment_changelevel)
    End Get
  End Property

  Public ReadOnly Property consignments_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_consignments_sort)
    End Get
  End Property

  ''' <summary>
  ''' myservice, myoperation, myserviceorder, myserviceoperation and myserviceoperations are five
  ''' separate slots, two of them differing only by a final s.
  ''' </summary>
  Public ReadOnly Property myservice As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myservice)
    End Get
  End Property

  Public ReadOnly Property myoperation As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myoperation)
    End Get
  End Property

  Public ReadOnly Property myserviceorder As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myserviceorder)
    End Get
  End Property

  Public ReadOnly Property myserviceoperation As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myserviceoperation)
    End Get
  End Property

  Public ReadOnly Property myserviceoperations As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myserviceoperations)
    End Get
  End Property

  Public ReadOnly Property serviceorder_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_serviceorder_changelevel)
    End Get
  End Property

  Public ReadOnly Property serviceoperation_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_serviceoperation_changelevel)
    End Get
  End Property

  Public ReadOnly Property location_button As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_location_button)
    End Get
  End Property

  ''' <summary>
  ''' pdflink and pdfembedded have no underscores and are separate from pdf_embedded_html and
  ''' pdf_embedded_changelevel further down. Similar names here do not share data.
  ''' </summary>
  Public ReadOnly Property pdflink As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdflink)
    End Get
  End Property

  Public ReadOnly Property pdfembedded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfembedded)
    End Get
  End Property

  Public ReadOnly Property orders_head As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_head)
    End Get
  End Property

  Public ReadOnly Property html2pdfcode As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_html2pdfcode)
    End Get
  End Property

  Public ReadOnly Property pdfs_download_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfs_download_html)
    End Get
  End Property

  ''' <summary>
  ''' The pdfdocuments slots (sort, search title, job id, all and the plain list) are all read
  ''' independently. The list is not filtered from pdfdocuments_all in this class.
  ''' </summary>
  Public ReadOnly Property pdfdocuments_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfdocuments_sort)
    End Get
  End Property

  Public ReadOnly Property pdfsearchtitle As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfsearchtitle)
    End Get
  End Property

  Public ReadOnly Property pdfjobid As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfjobid)
    End Get
  End Property

  Public ReadOnly Property pdfdocuments_all As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfdocuments_all)
    End Get
  End Property

  Public ReadOnly Property pdfdocuments As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfdocuments)
    End Get
  End Property

  Public ReadOnly Property pdf_embedded_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_embedded_html)
    End Get
  End Property

  Public ReadOnly Property pdf_embedded_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_embedded_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' printoffer and offerpdf, near the end of the class, are different slots, and neither is
  ''' derived from offer_detail or the offers list here.
  ''' </summary>
  Public ReadOnly Property printoffer As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_printoffer)
    End Get
  End Property

  ''' <summary>
  ''' The _loaded, _pdfhtml and _pdfdiagram slots vary by section. monitor and faktura have diagram1
  ''' and diagram2. visits, offers, inquiries, orders and artikel have one pdfdiagram. basic has no
  ''' diagram slot. contacts_texts_pdfhtml has no _loaded partner. Code that walks sections must
  ''' follow these differences.
  ''' </summary>
  Public ReadOnly Property monitor_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_monitor_loaded)
    End Get
  End Property

  Public ReadOnly Property monitor_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_monitor_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property monitor_pdfdiagram1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_monitor_pdfdiagram1)
    End Get
  End Property

  Public ReadOnly Property monitor_pdfdiagram2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_monitor_pdfdiagram2)
    End Get
  End Property

  Public ReadOnly Property visits_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_loaded)
    End Get
  End Property

  Public ReadOnly Property contacts_texts_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contacts_texts_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property visits_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property visits_pdfdiagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visits_pdfdiagram)
    End Get
  End Property

  Public ReadOnly Property offers_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_loaded)
    End Get
  End Property

  Public ReadOnly Property offers_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property offers_pdfdiagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offers_pdfdiagram)
    End Get
  End Property

  Public ReadOnly Property inquiries_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_loaded)
    End Get
  End Property

  Public ReadOnly Property inquiries_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property inquiries_pdfdiagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_inquiries_pdfdiagram)
    End Get
  End Property

  Public ReadOnly Property orders_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_loaded)
    End Get
  End Property

  Public ReadOnly Property orders_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property orders_pdfdiagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_orders_pdfdiagram)
    End Get
  End Property

  Public ReadOnly Property basic_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_basic_loaded)
    End Get
  End Property

  Public ReadOnly Property basic_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_basic_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property artikel_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_artikel_loaded)
    End Get
  End Property

  Public ReadOnly Property artikel_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_artikel_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property artikel_pdfdiagram As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_artikel_pdfdiagram)
    End Get
  End Property

  Public ReadOnly Property faktura_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_faktura_loaded)
    End Get
  End Property

  Public ReadOnly Property faktura_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_faktura_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property faktura_pdfdiagram1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_faktura_pdfdiagram1)
    End Get
  End Property

  Public ReadOnly Property faktura_pdfdiagram2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_faktura_pdfdiagram2)
    End Get
  End Property

  ''' <summary>
  ''' The pdfhead slots cover four variants: head and headsmall, each with and without vkbur. Each
  ''' variant has a _loaded slot and a _pdfhtml slot, giving eight constants, and their order in the
  ''' file varies between loaded first and pdfhtml first.
  ''' </summary>
  Public ReadOnly Property pdfhead_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfhead_loaded)
    End Get
  End Property

  Public ReadOnly Property pdfhead_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfhead_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property pdfheadsmall_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfheadsmall_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property pdfheadsmall_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfheadsmall_loaded)
    End Get
  End Property

  Public ReadOnly Property pdfhead_vkbur_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfhead_vkbur_loaded)
    End Get
  End Property

  Public ReadOnly Property pdfhead_vkbur_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfhead_vkbur_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property pdfheadsmall_vkbur_pdfhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfheadsmall_vkbur_pdfhtml)
    End Get
  End Property

  Public ReadOnly Property pdfheadsmall_vkbur_loaded As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdfheadsmall_vkbur_loaded)
    End Get
  End Property

  ''' <summary>
  ''' diagram_html is followed by fifteen diagram_ level slots. diagram_compaignstotal_changelevel
  ''' and diagram_compaigntotal_changelevel differ by one letter and read different constants, so
  ''' pick the name with care.
  ''' </summary>
  Public ReadOnly Property diagram_html As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_html)
    End Get
  End Property

  Public ReadOnly Property diagram_balanceyears_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_balanceyears_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_balanceperiods_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_balanceperiods_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_visitstimetable_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_visitstimetable_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_overdueitems_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_overdueitems_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_orderstimetable_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_orderstimetable_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_inquiriestimetable_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_inquiriestimetable_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_offerstimetable_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_offerstimetable_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_materialssales_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_materialssales_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_customerstimetable_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_customerstimetable_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_stats001_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_stats001_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_newoffers_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_newoffers_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_newinquiries_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_newinquiries_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_neworders_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_neworders_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_compaignstotal_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_compaignstotal_changelevel)
    End Get
  End Property

  Public ReadOnly Property diagram_compaigntotal_changelevel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_diagram_compaigntotal_changelevel)
    End Get
  End Property

  ''' <summary>
  ''' There are eleven pdf_select_ slots. pdf_select_alle is placed after the years and sort
  ''' settings rather than with the others. This class does not set the other ten from it; any such
  ''' link is up to the calling code.
  ''' </summary>
  Public ReadOnly Property pdf_select_suche As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_suche)
    End Get
  End Property

  Public ReadOnly Property pdf_select_monitor As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_monitor)
    End Get
  End Property

  Public ReadOnly Property pdf_select_visits As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_visits)
    End Get
  End Property

  Public ReadOnly Property pdf_select_inquiries As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_inquiries)
    End Get
  End Property

  Public ReadOnly Property pdf_select_offers As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_offers)
    End Get
  End Property

  Public ReadOnly Property pdf_select_orders As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_orders)
    End Get
  End Property

  Public ReadOnly Property pdf_select_basic As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_basic)
    End Get
  End Property

  Public ReadOnly Property pdf_select_artikel As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_artikel)
    End Get
  End Property

  Public ReadOnly Property pdf_select_faktura As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_faktura)
    End Get
  End Property

  Public ReadOnly Property pdf_select_contacts_withtexts As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_contacts_withtexts)
    End Get
  End Property

  ''' <summary>
  ''' The pdf_ years, sort and count settings are separate from the on-screen orders, offers,
  ''' inquiries and materials settings with the same suffixes. pdf_visits_years has no
  ''' pdf_visits_sort partner here.
  ''' </summary>
  Public ReadOnly Property pdf_orders_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_orders_years)
    End Get
  End Property

  Public ReadOnly Property pdf_visits_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_visits_years)
    End Get
  End Property

  Public ReadOnly Property pdf_orders_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_orders_sort)
    End Get
  End Property

  Public ReadOnly Property pdf_offers_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_offers_years)
    End Get
  End Property

  Public ReadOnly Property pdf_inquiries_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_inquiries_years)
    End Get
  End Property

  Public ReadOnly Property pdf_offers_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_offers_sort)
    End Get
  End Property

  Public ReadOnly Property pdf_inquiries_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_inquiries_sort)
    End Get
  End Property

  Public ReadOnly Property pdf_materials_years As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_materials_years)
    End Get
  End Property

  Public ReadOnly Property pdf_materials_count As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_materials_count)
    End Get
  End Property

  Public ReadOnly Property pdf_materials_sort As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_materials_sort)
    End Get
  End Property

  Public ReadOnly Property pdf_openitems_selection As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_openitems_selection)
    End Get
  End Property

  ''' <summary>
  ''' pdf_with_diagrams, pdf_use_vkbur and pdf_send_email are three independent settings, each its
  ''' own slot.
  ''' </summary>
  Public ReadOnly Property pdf_with_diagrams As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_with_diagrams)
    End Get
  End Property

  Public ReadOnly Property pdf_select_alle As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_select_alle)
    End Get
  End Property

  Public ReadOnly Property pdf_use_vkbur As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_use_vkbur)
    End Get
  End Property

  Public ReadOnly Property pdf_send_email As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_pdf_send_email)
    End Get
  End Property

  Public ReadOnly Property offerpdf As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_offerpdf)
    End Get
  End Property

  ''' <summary>
  ''' tcode_input and tcode_output, rfc_input and rfc_output, and rfc_input_text and rfc_output_text
  ''' are three separate input and output pairs. The _text pair is not a text view of the plain rfc
  ''' pair in this class.
  ''' </summary>
  Public ReadOnly Property tcode_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_tcode_input)
    End Get
  End Property

  Public ReadOnly Property tcode_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_tcode_output)
    End Get
  End Property

  Public ReadOnly Property rfc_input As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfc_input)
    End Get
  End Property

  Public ReadOnly Property rfc_output As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfc_output)
    End Get
  End Property

  Public ReadOnly Property rfc_input_text As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfc_input_text)
    End Get
  End Property

  Public ReadOnly Property rfc_output_text As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_rfc_output_text)
    End Get
  End Property

  ''' <summary>
  ''' The customer button and addon slots are numbered from 1: one customerdetailbuttons, one
  ''' customerdetailaddon, three customerinfobuttons and five customeraddon. Counts differ per area,
  ''' so generic code must not assume the same range for each.
  ''' </summary>
  Public ReadOnly Property customerdetailbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerdetailbuttons1)
    End Get
  End Property

  Public ReadOnly Property customerdetailaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerdetailaddon1)
    End Get
  End Property

  Public ReadOnly Property customerinfobuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerinfobuttons1)
    End Get
  End Property

  Public ReadOnly Property customerinfobuttons2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerinfobuttons2)
    End Get
  End Property

  Public ReadOnly Property customerinfobuttons3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customerinfobuttons3)
    End Get
  End Property

  Public ReadOnly Property customeraddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customeraddon1)
    End Get
  End Property

  Public ReadOnly Property customeraddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customeraddon2)
    End Get
  End Property

  Public ReadOnly Property customeraddon3 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customeraddon3)
    End Get
  End Property

  Public ReadOnly Property customeraddon4 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customeraddon4)
    End Get
  End Property

  Public ReadOnly Property customeraddon5 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customeraddon5)
    End Get
  End Property

  Public ReadOnly Property tabchangecount As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_tabchangecount)
    End Get
  End Property

  ''' <summary>
  ''' Later button and addon areas mostly have slots 1 and 2. complaint, notification and visit
  ''' buttons have only slot 1, and administration has buttons1 with no addon. Check the exact set
  ''' before building names by number.
  ''' </summary>
  Public ReadOnly Property mycustomersbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomersbuttons1)
    End Get
  End Property

  Public ReadOnly Property mycustomersbuttons2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_mycustomersbuttons2)
    End Get
  End Property

  Public ReadOnly Property contactbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contactbuttons1)
    End Get
  End Property

  Public ReadOnly Property contactbuttons2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contactbuttons2)
    End Get
  End Property

  Public ReadOnly Property contactaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contactaddon1)
    End Get
  End Property

  Public ReadOnly Property contactaddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_contactaddon2)
    End Get
  End Property

  Public ReadOnly Property customervisitprintaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customervisitprintaddon1)
    End Get
  End Property

  Public ReadOnly Property customervisitprintaddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_customervisitprintaddon2)
    End Get
  End Property

  Public ReadOnly Property materialsinfoaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsinfoaddon1)
    End Get
  End Property

  Public ReadOnly Property materialsinfoaddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsinfoaddon2)
    End Get
  End Property

  Public ReadOnly Property materialsinfobuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsinfobuttons1)
    End Get
  End Property

  Public ReadOnly Property materialsinfobuttons2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_materialsinfobuttons2)
    End Get
  End Property

  Public ReadOnly Property complaintbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_complaintbuttons1)
    End Get
  End Property

  Public ReadOnly Property complaintaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_complaintaddon1)
    End Get
  End Property

  Public ReadOnly Property notificationbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_notificationbuttons1)
    End Get
  End Property

  Public ReadOnly Property notificationaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_notificationaddon1)
    End Get
  End Property

  Public ReadOnly Property visitaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitaddon1)
    End Get
  End Property

  Public ReadOnly Property visitaddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitaddon2)
    End Get
  End Property

  Public ReadOnly Property visitbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_visitbuttons1)
    End Get
  End Property

  Public ReadOnly Property accountaddon1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_accountaddon1)
    End Get
  End Property

  Public ReadOnly Property accountaddon2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_accountaddon2)
    End Get
  End Property

  Public ReadOnly Property accountbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_accountbuttons1)
    End Get
  End Property

  Public ReadOnly Property accountbuttons2 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_accountbuttons2)
    End Get
  End Property

  Public ReadOnly Property administrationbuttons1 As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_administrationbuttons1)
    End Get
  End Property

  Public ReadOnly Property searchdebitor As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_searchdebitor)
    End Get
  End Property

  ''' <summary>
  ''' Last property. New properties can be added anywhere in the class, since each getter names its
  ''' constant directly and nothing depends on order.
  ''' </summary>
  Public ReadOnly Property myhtml As Slot
    Get
      Return ic.SlotByIndex(S10_veltemex.slotindex_myhtml)
    End Get
  End Property

End Class
