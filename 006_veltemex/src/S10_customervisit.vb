' Gives typed, named access to a set of values that this class does not store itself. Each
' property forwards to ic through an integer index that Initialize_slotindex resolved from a slot
' name. The constructor only sets the base-class name field, and the shared slotindex_ fields hold
' one index per slot for all instances. Initialize_slotindex must therefore run before any
' property is used, because until then every index is 0. String, Date and Boolean slots go through
' StringByIndex, DateByIndex and BooleanByIndex, and object slots go through ObjectByIndex with a
' cast to the expected class. Folder slots come back through read-only properties, and Slot wraps
' the same ic in a new S10_Slots_customervisit.
Imports NormeLor
Imports Newtonsoft.Json
Imports Microsoft.Exchange.WebServices.Autodiscover
Imports Microsoft.Exchange.WebServices.Data
'Imports Interop.SAPFEWSELib

Public Class S10_customervisit

  Inherits NormeLor.Any
  ''' <summary>
  ''' Sets only the base-class name field to "customervisit". It does not call Initialize_slotindex,
  ''' so creating an instance leaves the shared indices as they were: 0 on first use, or whatever
  ''' the last initialization from any instance stored.
  ''' </summary>
  Public Sub New()
    ' The literal is written to the base class before any other member runs, so anything the base
    ' reads from S10classname sees "customervisit" right after construction.
    MyBase.S10classname = "customervisit"
  End Sub

  ''' <summary>
  ''' These index fields are Shared, so a single set serves every instance of the class. Whichever
  ''' instance last ran Initialize_slotindex decides the indices that all instances use. As Integer
  ''' fields they start at 0, so before initialization every property below hands index 0 to ic.
  ''' </summary>
  Friend Shared slotindex_visitid As Integer
  Friend Shared slotindex_vkorg As Integer
  Friend Shared slotindex_vtweg As Integer
  Friend Shared slotindex_spart As Integer
  Friend Shared slotindex_ktext As Integer
  Friend Shared slotindex_ktexl As Integer
  Friend Shared slotindex_erdat As Integer
  Friend Shared slotindex_erzet As Integer
  Friend Shared slotindex_ernam As Integer
  Friend Shared slotindex_aedat As Integer
  Friend Shared slotindex_aezet As Integer
  Friend Shared slotindex_aenam As Integer
  ''' <summary>
  ''' ktaar, ktagr, ktast and ktaer each have a plain value slot and a _ddl folder slot. ktagr,
  ''' ktast and ktaer also have an _out slot, while ktaar instead has original_ktaar and
  ''' configktaar. Any new member of this group needs its field, its assignment and its property
  ''' added together.
  ''' </summary>
  Friend Shared slotindex_ktaar As Integer
  Friend Shared slotindex_ktagr As Integer
  Friend Shared slotindex_ktast As Integer
  Friend Shared slotindex_ktaer As Integer
  Friend Shared slotindex_tdid As Integer
  ''' <summary>
  ''' vdateymd, vdate and vdate2 are kept as three separate indices, one String slot and two Date
  ''' slots, so the class stores the same kind of information in more than one representation.
  ''' </summary>
  Friend Shared slotindex_vdateymd As Integer
  Friend Shared slotindex_vdate As Integer
  Friend Shared slotindex_vdate2 As Integer
  Friend Shared slotindex_vtime As Integer
  Friend Shared slotindex_vtime2 As Integer
  ''' <summary>
  ''' kunnr has four sibling indices further down (kunnr_string, kunnr_out, kunnr_name1,
  ''' kunnr_ort01), each pointing at its own slot.
  ''' </summary>
  Friend Shared slotindex_kunnr As Integer
  Friend Shared slotindex_original_ktaar As Integer
  Friend Shared slotindex_configktaar As Integer
  Friend Shared slotindex_attendees_html As Integer
  Friend Shared slotindex_attendees_exchange As Integer
  Friend Shared slotindex_texts_html As Integer
  Friend Shared slotindex_texts80_html As Integer
  Friend Shared slotindex_cvtexts As Integer
  Friend Shared slotindex_pdf_texts As Integer
  Friend Shared slotindex_classification_html As Integer
  Friend Shared slotindex_classification_input_html As Integer
  Friend Shared slotindex_classification_print_html As Integer
  Friend Shared slotindex_atnamlist As Integer
  Friend Shared slotindex_erpvbeln As Integer
  Friend Shared slotindex_attachment_indicator As Integer
  Friend Shared slotindex_classification_values As Integer
  Friend Shared slotindex_kunnr_string As Integer
  Friend Shared slotindex_kunnr_out As Integer
  Friend Shared slotindex_kunnr_name1 As Integer
  Friend Shared slotindex_kunnr_ort01 As Integer
  Friend Shared slotindex_ktagr_out As Integer
  Friend Shared slotindex_vtime_out As Integer
  Friend Shared slotindex_ktast_out As Integer
  Friend Shared slotindex_ktaer_out As Integer
  Friend Shared slotindex_admin_html As Integer
  Friend Shared slotindex_status_html As Integer
  Friend Shared slotindex_copyvisit As Integer
  Friend Shared slotindex_is_from_calendar As Integer
  Friend Shared slotindex_is_saved As Integer
  Friend Shared slotindex_calling_screen As Integer
  ''' <summary>
  ''' mys10cis and mysapdialog index object slots rather than text slots, so their properties read
  ''' through ObjectByIndex and cast the result.
  ''' </summary>
  Friend Shared slotindex_mys10cis As Integer
  Friend Shared slotindex_mysapdialog As Integer
  Friend Shared slotindex_contacts As Integer
  Friend Shared slotindex_cssclass As Integer
  Friend Shared slotindex_highlight As Integer
  Friend Shared slotindex_startdate As Integer
  Friend Shared slotindex_enddate As Integer
  Friend Shared slotindex_is_deleted As Integer
  Friend Shared slotindex_is_new As Integer
  Friend Shared slotindex_is_changed As Integer
  Friend Shared slotindex_is_added As Integer
  Friend Shared slotindex_is_holiday As Integer
  Friend Shared slotindex_name1 As Integer
  Friend Shared slotindex_pstlz As Integer
  Friend Shared slotindex_ort01 As Integer
  Friend Shared slotindex_stras As Integer
  Friend Shared slotindex_visitid_out As Integer
  Friend Shared slotindex_exchange_visitid As Integer
  ''' <summary>
  ''' There are eight numbered campaign slots, and each has matching _input_html, _print_html and
  ''' _values index fields below. That makes four fields per number and thirty-two in all. Adding a
  ''' ninth campaign means adding all four, plus their assignments and properties.
  ''' </summary>
  Friend Shared slotindex_campaign1 As Integer
  Friend Shared slotindex_campaign2 As Integer
  Friend Shared slotindex_campaign3 As Integer
  Friend Shared slotindex_campaign4 As Integer
  Friend Shared slotindex_campaign5 As Integer
  Friend Shared slotindex_campaign6 As Integer
  Friend Shared slotindex_campaign7 As Integer
  Friend Shared slotindex_campaign8 As Integer
  Friend Shared slotindex_campaign1_input_html As Integer
  Friend Shared slotindex_campaign2_input_html As Integer
  Friend Shared slotindex_campaign3_input_html As Integer
  Friend Shared slotindex_campaign4_input_html As Integer
  Friend Shared slotindex_campaign5_input_html As Integer
  Friend Shared slotindex_campaign6_input_html As Integer
  Friend Shared slotindex_campaign7_input_html As Integer
  Friend Shared slotindex_campaign8_input_html As Integer
  Friend Shared slotindex_campaign1_print_html As Integer
  Friend Shared slotindex_campaign2_print_html As Integer
  Friend Shared slotindex_campaign3_print_html As Integer
  Friend Shared slotindex_campaign4_print_html As Integer
  Friend Shared slotindex_campaign5_print_html As Integer
  Friend Shared slotindex_campaign6_print_html As Integer
  Friend Shared slotindex_campaign7_print_html As Integer
  Friend Shared slotindex_campaign8_print_html As Integer
  Friend Shared slotindex_campaign1_values As Integer
  Friend Shared slotindex_campaign2_values As Integer
  Friend Shared slotindex_campaign3_values As Integer
  Friend Shared slotindex_campaign4_values As Integer
  Friend Shared slotindex_campaign5_values As Integer
  Friend Shared slotindex_campaign6_values As Integer
  Friend Shared slotindex_campaign7_values As Integer
  Friend Shared slotindex_campaign8_values As Integer
  Friend Shared slotindex_ktaar_ddl As Integer
  Friend Shared slotindex_ktagr_ddl As Integer
  Friend Shared slotindex_ktast_ddl As Integer
  Friend Shared slotindex_ktaer_ddl As Integer
  Friend Shared slotindex_ttxit_ddl As Integer
  Friend Shared slotindex_pers1_ddl As Integer
  Friend Shared slotindex_pers2_ddl As Integer
  ''' <summary>
  ''' The pers1 and pers2 groups each use three folder indices (_ddl, _visit, _sel), declared side
  ''' by side for the two numbers.
  ''' </summary>
  Friend Shared slotindex_pers1_visit As Integer
  Friend Shared slotindex_pers2_visit As Integer
  Friend Shared slotindex_pers1_sel As Integer
  Friend Shared slotindex_pers2_sel As Integer
  Friend Shared slotindex_dbpremv As Integer
  Friend Shared slotindex_contacts_ddl As Integer
  Friend Shared slotindex_customercontacts As Integer
  Friend Shared slotindex_contacts_input As Integer
  Friend Shared slotindex_contacts_output As Integer
  Friend Shared slotindex_rfc_input As Integer
  Friend Shared slotindex_rfc_output As Integer
  Friend Shared slotindex_visitdetailaddon1 As Integer
  Friend Shared slotindex_rfcmessages As Integer
  ''' <summary>
  ''' Resolves each slot name through ic.IndexByName and stores the result in the matching shared
  ''' field, once per field and in declaration order. The fields are Shared but this is an instance
  ''' method, so it reads from this instance's ic yet changes the indices used by every instance. A
  ''' later call from another instance overwrites all of them. The string literal, not the field
  ''' name, decides which index a field receives.
  ''' </summary>
  Public Sub Initialize_slotindex()
    ' No assignment here reads another index field, so these lines can be reordered freely. What
    ' matters is that each field gets exactly one assignment with the right name.
    slotindex_visitid = ic.IndexByName("visitid")
    slotindex_vkorg = ic.IndexByName("vkorg")
    slotindex_vtweg = ic.IndexByName("vtweg")
    slotindex_spart = ic.IndexByName("spart")
    slotindex_ktext = ic.IndexByName("ktext")
    slotindex_ktexl = ic.IndexByName("ktexl")
    slotindex_erdat = ic.IndexByName("erdat")
    slotindex_erzet = ic.IndexByName("erzet")
    slotindex_ernam = ic.IndexByName("ernam")
    slotindex_aedat = ic.IndexByName("aedat")
    slotindex_aezet = ic.IndexByName("aezet")
    slotindex_aenam = ic.IndexByName("aenam")
    slotindex_ktaar = ic.IndexByName("ktaar")
    slotindex_ktagr = ic.IndexByName("ktagr")
    slotindex_ktast = ic.IndexByName("ktast")
    slotindex_ktaer = ic.IndexByName("ktaer")
    slotindex_tdid = ic.IndexByName("tdid")
    slotindex_vdateymd = ic.IndexByName("vdateymd")
    slotindex_vdate = ic.IndexByName("vdate")
    slotindex_vdate2 = ic.IndexByName("vdate2")
    slotindex_vtime = ic.IndexByName("vtime")
    slotindex_vtime2 = ic.IndexByName("vtime2")
    slotindex_kunnr = ic.IndexByName("kunnr")
    slotindex_original_ktaar = ic.IndexByName("original_ktaar")
    slotindex_configktaar = ic.IndexByName("configktaar")
    ' attendees_html and attendees_exchange resolve to two distinct names, so the two attendee
    ' representations live in separate slots. Writing one leaves the other as it was.
    slotindex_attendees_html = ic.IndexByName("attendees_html")
    slotindex_attendees_exchange = ic.IndexByName("attendees_exchange")
    slotindex_texts_html = ic.IndexByName("texts_html")
    slotindex_texts80_html = ic.IndexByName("texts80_html")
    slotindex_cvtexts = ic.IndexByName("cvtexts")
    slotindex_pdf_texts = ic.IndexByName("pdf_texts")
    slotindex_classification_html = ic.IndexByName("classification_html")
    slotindex_classification_input_html = ic.IndexByName("classification_input_html")
    slotindex_classification_print_html = ic.IndexByName("classification_print_html")
    slotindex_atnamlist = ic.IndexByName("atnamlist")
    slotindex_erpvbeln = ic.IndexByName("erpvbeln")
    slotindex_attachment_indicator = ic.IndexByName("attachment_indicator")
    slotindex_classification_values = ic.IndexByName("classification_values")
    slotindex_kunnr_string = ic.IndexByName("kunnr_string")
    slotindex_kunnr_out = ic.IndexByName("kunnr_out")
    slotindex_kunnr_name1 = ic.IndexByName("kunnr_name1")
    slotindex_kunnr_ort01 = ic.IndexByName("kunnr_ort01")
    slotindex_ktagr_out = ic.IndexByName("ktagr_out")
    slotindex_vtime_out = ic.IndexByName("vtime_out")
    slotindex_ktast_out = ic.IndexByName("ktast_out")
    slotindex_ktaer_out = ic.IndexByName("ktaer_out")
    slotindex_admin_html = ic.IndexByName("admin_html")
    slotindex_status_html = ic.IndexByName("status_html")
    slotindex_copyvisit = ic.IndexByName("copyvisit")
    slotindex_is_from_calendar = ic.IndexByName("is_from_calendar")
    slotindex_is_saved = ic.IndexByName("is_saved")
    slotindex_calling_screen = ic.IndexByName("calling_screen")
    slotindex_mys10cis = ic.IndexByName("mys10cis")
    slotindex_mysapdialog = ic.IndexByName("mysapdialog")
    slotindex_contacts = ic.IndexByName("contacts")
    slotindex_cssclass = ic.IndexByName("cssclass")
    slotindex_highlight = ic.IndexByName("highlight")
    slotindex_startdate = ic.IndexByName("startdate")
    slotindex_enddate = ic.IndexByName("enddate")
    slotindex_is_deleted = ic.IndexByName("is_deleted")
    slotindex_is_new = ic.IndexByName("is_new")
    slotindex_is_changed = ic.IndexByName("is_changed")
    slotindex_is_added = ic.IndexByName("is_added")
    slotindex_is_holiday = ic.IndexByName("is_holiday")
    slotindex_name1 = ic.IndexByName("name1")
    slotindex_pstlz = ic.IndexByName("pstlz")
    slotindex_ort01 = ic.IndexByName("ort01")
    slotindex_stras = ic.IndexByName("stras")
    slotindex_visitid_out = ic.IndexByName("visitid_out")
    slotindex_exchange_visitid = ic.IndexByName("exchange_visitid")
    ' The campaign names follow a fixed pattern: campaignN, campaignN_input_html,
    ' campaignN_print_html and campaignN_values for N from 1 to 8. A mismatched digit in a literal
    ' would bind a field to another campaign's slot without any compile error.
    slotindex_campaign1 = ic.IndexByName("campaign1")
    slotindex_campaign2 = ic.IndexByName("campaign2")
    slotindex_campaign3 = ic.IndexByName("campaign3")
    slotindex_campaign4 = ic.IndexByName("campaign4")
    slotindex_campaign5 = ic.IndexByName("campaign5")
    slotindex_campaign6 = ic.IndexByName("campaign6")
    slotindex_campaign7 = ic.IndexByName("campaign7")
    slotindex_campaign8 = ic.IndexByName("campaign8")
    slotindex_campaign1_input_html = ic.IndexByName("campaign1_input_html")
    slotindex_campaign2_input_html = ic.IndexByName("campaign2_input_html")
    slotindex_campaign3_input_html = ic.IndexByName("campaign3_input_html")
    slotindex_campaign4_input_html = ic.IndexByName("campaign4_input_html")
    slotindex_campaign5_input_html = ic.IndexByName("campaign5_input_html")
    slotindex_campaign6_input_html = ic.IndexByName("campaign6_input_html")
    slotindex_campaign7_input_html = ic.IndexByName("campaign7_input_html")
    slotindex_campaign8_input_html = ic.IndexByName("campaign8_input_html")
    slotindex_campaign1_print_html = ic.IndexByName("campaign1_print_html")
    slotindex_campaign2_print_html = ic.IndexByName("campaign2_print_html")
    slotindex_campaign3_print_html = ic.IndexByName("campaign3_print_html")
    slotindex_campaign4_print_html = ic.IndexByName("campaign4_print_html")
    slotindex_campaign5_print_html = ic.IndexByName("campaign5_print_html")
    slotindex_campaign6_print_html = ic.IndexByName("campaign6_print_html")
    slotindex_campaign7_print_html = ic.IndexByName("campaign7_print_html")
    slotindex_campaign8_print_html = ic.IndexByName("campaign8_print_html")
    slotindex_campaign1_values = ic.IndexByName("campaign1_values")
    slotindex_campaign2_values = ic.IndexByName("campaign2_values")
    slotindex_campaign3_values = ic.IndexByName("campaign3_values")
    slotindex_campaign4_values = ic.IndexByName("campaign4_values")
    slotindex_campaign5_values = ic.IndexByName("campaign5_values")
    slotindex_campaign6_values = ic.IndexByName("campaign6_values")
    slotindex_campaign7_values = ic.IndexByName("campaign7_values")
    slotindex_campaign8_values = ic.IndexByName("campaign8_values")
    ' The _ddl names resolve to folder slots that are read through FolderByIndex further down, not
    ' through StringByIndex.
    slotindex_ktaar_ddl = ic.IndexByName("ktaar_ddl")
    slotindex_ktagr_ddl = ic.IndexByName("ktagr_ddl")
    slotindex_ktast_ddl = ic.IndexByName("ktast_ddl")
    slotindex_ktaer_ddl = ic.IndexByName("ktaer_ddl")
    slotindex_ttxit_ddl = ic.IndexByName("ttxit_ddl")
    slotindex_pers1_ddl = ic.IndexByName("pers1_ddl")
    slotindex_pers2_ddl = ic.IndexByName("pers2_ddl")
    slotindex_pers1_visit = ic.IndexByName("pers1_visit")
    slotindex_pers2_visit = ic.IndexByName("pers2_visit")
    slotindex_pers1_sel = ic.IndexByName("pers1_sel")
    slotindex_pers2_sel = ic.IndexByName("pers2_sel")
    slotindex_dbpremv = ic.IndexByName("dbpremv")
    slotindex_contacts_ddl = ic.IndexByName("contacts_ddl")
    slotindex_customercontacts = ic.IndexByName("customercontacts")
    slotindex_contacts_input = ic.IndexByName("contacts_input")
    slotindex_contacts_output = ic.IndexByName("contacts_output")
    slotindex_rfc_input = ic.IndexByName("rfc_input")
    slotindex_rfc_output = ic.IndexByName("rfc_output")
    slotindex_visitdetailaddon1 = ic.IndexByName("visitdetailaddon1")
    ' This is the last assignment. A new slot needs a shared field, an assignment in this method
    ' and a property, all kept in step. A property whose field never gets an assignment keeps
    ' using index 0.
    slotindex_rfcmessages = ic.IndexByName("rfcmessages")
  End Sub
  ''' <summary>
  ''' Like every scalar property here, visitid touches only the slot at slotindex_visitid. Nothing
  ''' in the class derives visitid_out or exchange_visitid from it, so callers set those separately.
  ''' </summary>
  Public Property visitid As String
    Get
      Return ic.StringByIndex(slotindex_visitid)
    End Get
    Set(value As String)
      ' CType from String to String is an identity conversion, so value, including Nothing,
      ' reaches StringByIndex exactly as the caller passed it. The same holds for every String
      ' setter below.
      ic.StringByIndex(slotindex_visitid) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' vkorg, vtweg and spart are three independent String slots. No setter checks them against each
  ''' other or fills one from another.
  ''' </summary>
  Public Property vkorg As String
    Get
      Return ic.StringByIndex(slotindex_vkorg)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vkorg) = CType(value, String)
    End Set
  End Property
  Public Property vtweg As String
    Get
      Return ic.StringByIndex(slotindex_vtweg)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vtweg) = CType(value, String)
    End Set
  End Property
  Public Property spart As String
    Get
      Return ic.StringByIndex(slotindex_spart)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_spart) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' ktext and ktexl are separate slots. Setting one leaves the other unchanged, so the two texts
  ''' can differ.
  ''' </summary>
  Public Property ktext As String
    Get
      Return ic.StringByIndex(slotindex_ktext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktext) = CType(value, String)
    End Set
  End Property
  Public Property ktexl As String
    Get
      Return ic.StringByIndex(slotindex_ktexl)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktexl) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' Date is a value type, so this getter cannot return Nothing. A caller that assigns Nothing
  ''' hands the default Date (1/1/0001 00:00:00) to DateByIndex rather than an empty value. The same
  ''' applies to aedat, vdate and vdate2.
  ''' </summary>
  Public Property erdat As Date
    Get
      Return ic.DateByIndex(slotindex_erdat)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_erdat) = CType(value, Date)
    End Set
  End Property
  ''' <summary>
  ''' erzet is a String slot apart from the Date slot erdat. Nothing here joins or validates the
  ''' pair, so the two stay consistent only if callers set both.
  ''' </summary>
  Public Property erzet As String
    Get
      Return ic.StringByIndex(slotindex_erzet)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_erzet) = CType(value, String)
    End Set
  End Property
  Public Property ernam As String
    Get
      Return ic.StringByIndex(slotindex_ernam)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ernam) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' aedat, aezet and aenam are three independent slots with the same Date-versus-String split as
  ''' erdat and erzet. Changing one property here never updates the others.
  ''' </summary>
  Public Property aedat As Date
    Get
      Return ic.DateByIndex(slotindex_aedat)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_aedat) = CType(value, Date)
    End Set
  End Property
  Public Property aezet As String
    Get
      Return ic.StringByIndex(slotindex_aezet)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_aezet) = CType(value, String)
    End Set
  End Property
  Public Property aenam As String
    Get
      Return ic.StringByIndex(slotindex_aenam)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_aenam) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' Writing ktaar does not touch original_ktaar or configktaar. A comparison of ktaar with
  ''' original_ktaar sees whatever each was last set to, not a value this class tracks.
  ''' </summary>
  Public Property ktaar As String
    Get
      Return ic.StringByIndex(slotindex_ktaar)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktaar) = CType(value, String)
    End Set
  End Property
  Public Property ktagr As String
    Get
      Return ic.StringByIndex(slotindex_ktagr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktagr) = CType(value, String)
    End Set
  End Property
  Public Property ktast As String
    Get
      Return ic.StringByIndex(slotindex_ktast)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktast) = CType(value, String)
    End Set
  End Property
  Public Property ktaer As String
    Get
      Return ic.StringByIndex(slotindex_ktaer)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktaer) = CType(value, String)
    End Set
  End Property
  Public Property tdid As String
    Get
      Return ic.StringByIndex(slotindex_tdid)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tdid) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' vdateymd is a String slot distinct from the Date slot vdate. Setting either leaves the other
  ''' as it was, so the two can disagree unless callers write both.
  ''' </summary>
  Public Property vdateymd As String
    Get
      Return ic.StringByIndex(slotindex_vdateymd)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vdateymd) = CType(value, String)
    End Set
  End Property
  Public Property vdate As Date
    Get
      Return ic.DateByIndex(slotindex_vdate)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_vdate) = CType(value, Date)
    End Set
  End Property
  ''' <summary>
  ''' vdate and vdate2 are Date slots, while vtime and vtime2 are Strings. Each moment is therefore
  ''' spread over two slots of different types, and startdate and enddate further down are Strings
  ''' again, so converting between them is left to callers.
  ''' </summary>
  Public Property vdate2 As Date
    Get
      Return ic.DateByIndex(slotindex_vdate2)
    End Get
    Set(value As Date)
      ic.DateByIndex(slotindex_vdate2) = CType(value, Date)
    End Set
  End Property
  ''' <summary>
  ''' vtime_out further down is a separate slot. Assigning vtime here does not produce or refresh
  ''' it.
  ''' </summary>
  Public Property vtime As String
    Get
      Return ic.StringByIndex(slotindex_vtime)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vtime) = CType(value, String)
    End Set
  End Property
  Public Property vtime2 As String
    Get
      Return ic.StringByIndex(slotindex_vtime2)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vtime2) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' kunnr, kunnr_string, kunnr_out, kunnr_name1 and kunnr_ort01 are five independent slots.
  ''' Setting kunnr fills none of the others.
  ''' </summary>
  Public Property kunnr As String
    Get
      Return ic.StringByIndex(slotindex_kunnr)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunnr) = CType(value, String)
    End Set
  End Property
  Public Property original_ktaar As String
    Get
      Return ic.StringByIndex(slotindex_original_ktaar)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_original_ktaar) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' configktaar is a plain String slot. Nothing here compares it with ktaar or copies one into the
  ''' other.
  ''' </summary>
  Public Property configktaar As String
    Get
      Return ic.StringByIndex(slotindex_configktaar)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_configktaar) = CType(value, String)
    End Set
  End Property
  Public Property attendees_html As String
    Get
      Return ic.StringByIndex(slotindex_attendees_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_attendees_html) = CType(value, String)
    End Set
  End Property
  Public Property attendees_exchange As String
    Get
      Return ic.StringByIndex(slotindex_attendees_exchange)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_attendees_exchange) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' texts_html and texts80_html are two separate String slots. Neither is derived from cvtexts, so
  ''' rebuilding the folder does not change them.
  ''' </summary>
  Public Property texts_html As String
    Get
      Return ic.StringByIndex(slotindex_texts_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_texts_html) = CType(value, String)
    End Set
  End Property
  Public Property texts80_html As String
    Get
      Return ic.StringByIndex(slotindex_texts80_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_texts80_html) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' This property has no setter, so the folder in this slot cannot be replaced through this class.
  ''' Callers can only work with the object FolderByIndex returns.
  ''' </summary>
  Public ReadOnly Property cvtexts As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_cvtexts)
    End Get
  End Property
  ''' <summary>
  ''' pdf_texts is a String slot, unlike the cvtexts folder, and the two are not linked by any code
  ''' here.
  ''' </summary>
  Public Property pdf_texts As String
    Get
      Return ic.StringByIndex(slotindex_pdf_texts)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_pdf_texts) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' classification_html, classification_input_html and classification_print_html are three String
  ''' slots that sit beside the classification_values folder. None of them is computed from the
  ''' folder in this class.
  ''' </summary>
  Public Property classification_html As String
    Get
      Return ic.StringByIndex(slotindex_classification_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_classification_html) = CType(value, String)
    End Set
  End Property
  Public Property classification_input_html As String
    Get
      Return ic.StringByIndex(slotindex_classification_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_classification_input_html) = CType(value, String)
    End Set
  End Property
  Public Property classification_print_html As String
    Get
      Return ic.StringByIndex(slotindex_classification_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_classification_print_html) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' atnamlist is held as one String, not as a folder. Any structure inside it is not interpreted
  ''' by this class.
  ''' </summary>
  Public Property atnamlist As String
    Get
      Return ic.StringByIndex(slotindex_atnamlist)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_atnamlist) = CType(value, String)
    End Set
  End Property
  Public Property erpvbeln As String
    Get
      Return ic.StringByIndex(slotindex_erpvbeln)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_erpvbeln) = CType(value, String)
    End Set
  End Property
  Public Property attachment_indicator As String
    Get
      Return ic.StringByIndex(slotindex_attachment_indicator)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_attachment_indicator) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' Read-only like cvtexts. The folder can be reached but not swapped for another instance through
  ''' this property.
  ''' </summary>
  Public ReadOnly Property classification_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_classification_values)
    End Get
  End Property
  Public Property kunnr_string As String
    Get
      Return ic.StringByIndex(slotindex_kunnr_string)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunnr_string) = CType(value, String)
    End Set
  End Property
  Public Property kunnr_out As String
    Get
      Return ic.StringByIndex(slotindex_kunnr_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunnr_out) = CType(value, String)
    End Set
  End Property
  Public Property kunnr_name1 As String
    Get
      Return ic.StringByIndex(slotindex_kunnr_name1)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunnr_name1) = CType(value, String)
    End Set
  End Property
  Public Property kunnr_ort01 As String
    Get
      Return ic.StringByIndex(slotindex_kunnr_ort01)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_kunnr_ort01) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' ktagr_out, ktast_out and ktaer_out are standalone String slots. Writing ktagr, ktast or ktaer
  ''' never updates them, so a stale _out value persists until set directly.
  ''' </summary>
  Public Property ktagr_out As String
    Get
      Return ic.StringByIndex(slotindex_ktagr_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktagr_out) = CType(value, String)
    End Set
  End Property
  Public Property vtime_out As String
    Get
      Return ic.StringByIndex(slotindex_vtime_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_vtime_out) = CType(value, String)
    End Set
  End Property
  Public Property ktast_out As String
    Get
      Return ic.StringByIndex(slotindex_ktast_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktast_out) = CType(value, String)
    End Set
  End Property
  Public Property ktaer_out As String
    Get
      Return ic.StringByIndex(slotindex_ktaer_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ktaer_out) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' admin_html and status_html are plain String slots. Whatever markup they carry is stored and
  ''' returned unchanged by these accessors.
  ''' </summary>
  Public Property admin_html As String
    Get
      Return ic.StringByIndex(slotindex_admin_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_admin_html) = CType(value, String)
    End Set
  End Property
  Public Property status_html As String
    Get
      Return ic.StringByIndex(slotindex_status_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_status_html) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' Boolean is a value type: assigning Nothing passes False to BooleanByIndex, and the getter
  ''' yields True or False, never Nothing. The same applies to every Boolean property below.
  ''' </summary>
  Public Property copyvisit As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_copyvisit)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_copyvisit) = CType(value, Boolean)
    End Set
  End Property
  ''' <summary>
  ''' is_from_calendar and is_saved are independent flags. Setting one does not clear or set the
  ''' other.
  ''' </summary>
  Public Property is_from_calendar As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_from_calendar)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_from_calendar) = CType(value, Boolean)
    End Set
  End Property
  Public Property is_saved As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_saved)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_saved) = CType(value, Boolean)
    End Set
  End Property
  ''' <summary>
  ''' calling_screen is a free String slot, and no property here checks its value against a fixed
  ''' set.
  ''' </summary>
  Public Property calling_screen As String
    Get
      Return ic.StringByIndex(slotindex_calling_screen)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_calling_screen) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' The getter casts the stored object to veltemex. A slot holding Nothing gives Nothing, and an
  ''' object of another type throws InvalidCastException at the read, not at the write. The setter
  ''' hands the value over as NormeLor.Any, so only types convertible to it compile here.
  ''' </summary>
  Public Property mys10cis As veltemex
    Get
      Return CType(ic.ObjectByIndex(slotindex_mys10cis), veltemex)
    End Get
    Set(value As veltemex)
      ic.ObjectByIndex(slotindex_mys10cis) = CType(value, NormeLor.Any)
    End Set
  End Property
  ''' <summary>
  ''' This property follows the same cast rules as mys10cis, with sapdialog as the target type. A
  ''' slot holding another NormeLor.Any type fails only when it is read back here.
  ''' </summary>
  Public Property mysapdialog As sapdialog
    Get
      Return CType(ic.ObjectByIndex(slotindex_mysapdialog), sapdialog)
    End Get
    Set(value As sapdialog)
      ic.ObjectByIndex(slotindex_mysapdialog) = CType(value, NormeLor.Any)
    End Set
  End Property
  ''' <summary>
  ''' contacts is a String slot, whereas contacts_ddl, customercontacts, contacts_input and
  ''' contacts_output are separate folder slots. None of them is derived from another in this class.
  ''' </summary>
  Public Property contacts As String
    Get
      Return ic.StringByIndex(slotindex_contacts)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_contacts) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' cssclass and highlight are two separate String slots, and setting either leaves the other as
  ''' it was.
  ''' </summary>
  Public Property cssclass As String
    Get
      Return ic.StringByIndex(slotindex_cssclass)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_cssclass) = CType(value, String)
    End Set
  End Property
  Public Property highlight As String
    Get
      Return ic.StringByIndex(slotindex_highlight)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_highlight) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' startdate and enddate are Strings, not Dates, so no date parsing or range check happens on
  ''' assignment. A start after the end is stored without complaint.
  ''' </summary>
  Public Property startdate As String
    Get
      Return ic.StringByIndex(slotindex_startdate)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_startdate) = CType(value, String)
    End Set
  End Property
  Public Property enddate As String
    Get
      Return ic.StringByIndex(slotindex_enddate)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_enddate) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' is_deleted, is_new, is_changed and is_added are four separate Boolean slots. Nothing here
  ''' keeps them mutually exclusive, so several can read True at once if callers set them that way.
  ''' </summary>
  Public Property is_deleted As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_deleted)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_deleted) = CType(value, Boolean)
    End Set
  End Property
  Public Property is_new As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_new)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_new) = CType(value, Boolean)
    End Set
  End Property
  Public Property is_changed As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_changed)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_changed) = CType(value, Boolean)
    End Set
  End Property
  Public Property is_added As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_added)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_added) = CType(value, Boolean)
    End Set
  End Property
  ''' <summary>
  ''' is_holiday is one more independent flag, unaffected by the vdate or startdate slots.
  ''' </summary>
  Public Property is_holiday As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_is_holiday)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_is_holiday) = CType(value, Boolean)
    End Set
  End Property
  ''' <summary>
  ''' name1, pstlz, ort01 and stras are their own slots, distinct from kunnr_name1 and kunnr_ort01.
  ''' Filling one pair does not fill the other.
  ''' </summary>
  Public Property name1 As String
    Get
      Return ic.StringByIndex(slotindex_name1)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_name1) = CType(value, String)
    End Set
  End Property
  Public Property pstlz As String
    Get
      Return ic.StringByIndex(slotindex_pstlz)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_pstlz) = CType(value, String)
    End Set
  End Property
  Public Property ort01 As String
    Get
      Return ic.StringByIndex(slotindex_ort01)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ort01) = CType(value, String)
    End Set
  End Property
  Public Property stras As String
    Get
      Return ic.StringByIndex(slotindex_stras)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_stras) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' visitid_out and exchange_visitid are both separate from visitid. Each reads and writes only
  ''' its own index.
  ''' </summary>
  Public Property visitid_out As String
    Get
      Return ic.StringByIndex(slotindex_visitid_out)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_visitid_out) = CType(value, String)
    End Set
  End Property
  Public Property exchange_visitid As String
    Get
      Return ic.StringByIndex(slotindex_exchange_visitid)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_exchange_visitid) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' Each campaignN getter casts the stored object to campaign under the same rules as mys10cis.
  ''' The eight properties differ only in their index field, so each must name its own field:
  ''' pointing two properties at the same field compiles and makes them share one slot.
  ''' </summary>
  Public Property campaign1 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign1), campaign)
    End Get
    Set(value As campaign)
      ' The setter converts the value to NormeLor.Any, so only a campaign, or Nothing, can be
      ' passed to ObjectByIndex through this property.
      ic.ObjectByIndex(slotindex_campaign1) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign2 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign2), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign2) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign3 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign3), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign3) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign4 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign4), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign4) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign5 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign5), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign5) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign6 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign6), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign6) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign7 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign7), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign7) = CType(value, NormeLor.Any)
    End Set
  End Property
  Public Property campaign8 As campaign
    Get
      Return CType(ic.ObjectByIndex(slotindex_campaign8), campaign)
    End Get
    Set(value As campaign)
      ic.ObjectByIndex(slotindex_campaign8) = CType(value, NormeLor.Any)
    End Set
  End Property
  ''' <summary>
  ''' The _input_html strings are independent of the campaign objects. Assigning campaign1 does not
  ''' refresh campaign1_input_html, so callers rebuild it themselves.
  ''' </summary>
  Public Property campaign1_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign1_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign1_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign2_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign2_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign2_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign3_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign3_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign3_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign4_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign4_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign4_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign5_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign5_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign5_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign6_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign6_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign6_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign7_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign7_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign7_input_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign8_input_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign8_input_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign8_input_html) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' The _print_html strings are likewise separate from both the campaign object and its
  ''' _input_html slot. Each of the three is written only through its own property.
  ''' </summary>
  Public Property campaign1_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign1_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign1_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign2_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign2_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign2_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign3_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign3_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign3_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign4_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign4_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign4_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign5_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign5_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign5_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign6_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign6_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign6_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign7_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign7_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign7_print_html) = CType(value, String)
    End Set
  End Property
  Public Property campaign8_print_html As String
    Get
      Return ic.StringByIndex(slotindex_campaign8_print_html)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_campaign8_print_html) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' The eight _values properties are read-only folders, one per campaign number. Each returns the
  ''' folder at its own index and offers no way to replace it.
  ''' </summary>
  Public ReadOnly Property campaign1_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign1_values)
    End Get
  End Property
  Public ReadOnly Property campaign2_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign2_values)
    End Get
  End Property
  Public ReadOnly Property campaign3_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign3_values)
    End Get
  End Property
  Public ReadOnly Property campaign4_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign4_values)
    End Get
  End Property
  Public ReadOnly Property campaign5_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign5_values)
    End Get
  End Property
  Public ReadOnly Property campaign6_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign6_values)
    End Get
  End Property
  Public ReadOnly Property campaign7_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign7_values)
    End Get
  End Property
  Public ReadOnly Property campaign8_values As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_campaign8_values)
    End Get
  End Property
  ''' <summary>
  ''' The four _ddl folder properties for ktaar, ktagr, ktast and ktaer have no setters. The values
  ''' in ktaar and the others are not checked against these folders here.
  ''' </summary>
  Public ReadOnly Property ktaar_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_ktaar_ddl)
    End Get
  End Property
  Public ReadOnly Property ktagr_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_ktagr_ddl)
    End Get
  End Property
  Public ReadOnly Property ktast_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_ktast_ddl)
    End Get
  End Property
  Public ReadOnly Property ktaer_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_ktaer_ddl)
    End Get
  End Property
  ''' <summary>
  ''' ttxit_ddl has no matching scalar property in this class. It is only reachable as a folder.
  ''' </summary>
  Public ReadOnly Property ttxit_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_ttxit_ddl)
    End Get
  End Property
  ''' <summary>
  ''' pers1 and pers2 each have three read-only folder slots: _ddl, _visit and _sel. No member of
  ''' this class moves items between these folders.
  ''' </summary>
  Public ReadOnly Property pers1_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers1_ddl)
    End Get
  End Property
  Public ReadOnly Property pers2_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers2_ddl)
    End Get
  End Property
  Public ReadOnly Property pers1_visit As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers1_visit)
    End Get
  End Property
  Public ReadOnly Property pers2_visit As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers2_visit)
    End Get
  End Property
  Public ReadOnly Property pers1_sel As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers1_sel)
    End Get
  End Property
  Public ReadOnly Property pers2_sel As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_pers2_sel)
    End Get
  End Property
  ''' <summary>
  ''' dbpremv is exposed only as a read-only folder, with no String or Boolean counterpart.
  ''' </summary>
  Public ReadOnly Property dbpremv As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_dbpremv)
    End Get
  End Property
  Public ReadOnly Property contacts_ddl As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts_ddl)
    End Get
  End Property
  Public ReadOnly Property customercontacts As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_customercontacts)
    End Get
  End Property
  Public ReadOnly Property contacts_input As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts_input)
    End Get
  End Property
  Public ReadOnly Property contacts_output As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_contacts_output)
    End Get
  End Property
  ''' <summary>
  ''' rfc_input and rfc_output are separate folders. Nothing here copies data from one to the other,
  ''' and rfcmessages further down is a third, independent folder.
  ''' </summary>
  Public ReadOnly Property rfc_input As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfc_input)
    End Get
  End Property
  Public ReadOnly Property rfc_output As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfc_output)
    End Get
  End Property
  ''' <summary>
  ''' visitdetailaddon1 is the only String property among the trailing folder properties. Like the
  ''' rest, it touches only its own slot.
  ''' </summary>
  Public Property visitdetailaddon1 As String
    Get
      Return ic.StringByIndex(slotindex_visitdetailaddon1)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_visitdetailaddon1) = CType(value, String)
    End Set
  End Property
  ''' <summary>
  ''' This property is read-only like the other folders, so the rfcmessages folder can be read but
  ''' not replaced through this class.
  ''' </summary>
  Public ReadOnly Property rfcmessages As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfcmessages)
    End Get
  End Property
  ''' <summary>
  ''' Creates a new S10_Slots_customervisit around this instance's ic on every call, with no caching
  ''' here. Each call therefore returns a distinct object, and comparing two results by reference
  ''' gives False.
  ''' </summary>
  Public Function Slot() As S10_Slots_customervisit
    Return New S10_Slots_customervisit(ic)
  End Function
End Class
