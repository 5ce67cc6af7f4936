' Returns Slot entries, not values, for the fields of S10_customervisit. Every property follows
' the same path: read the matching Friend Shared number from S10_customervisit, pass it to
' ic.SlotByIndex and return the result. No property caches anything, so each read reflects ic at
' that moment. Those numbers must already be filled when any property here is read. The fields
' fall into visible groups: plain slots, display slots ending in _out or _html, eight numbered
' campaign blocks, slots ending in _ddl, and input/output pairs.
Imports NormeLor

Public Class S10_Slots_customervisit
  ''' <summary>
  ''' This field is public and reassignable. Every property reads it at call time, so swapping it
  ''' retargets all later lookups without building a new wrapper.
  ''' </summary>
  Public ic As SmaragdObject

  ''' <summary>
  ''' There is no Nothing check, so a wrapper built on Nothing is created fine and fails only when a
  ''' property calls SlotByIndex on it.
  ''' </summary>
  Public Sub New(ByVal myic As SmaragdObject)
    ic = myic
  End Sub

  ''' <summary>
  ''' This slot and visitid_out further down have separate numbers. This class reads each on its own
  ''' and never copies one into the other.
  ''' </summary>
  Public ReadOnly Property visitid() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_visitid)
    End Get
  End Property

  ''' <summary>
  ''' Declaration order has no effect on which slot comes back; only the index field named in each
  ''' getter does. Moving a property within the class is harmless, but pointing it at the wrong
  ''' field is not.
  ''' </summary>
  Public ReadOnly Property vkorg() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vkorg)
    End Get
  End Property

  Public ReadOnly Property vtweg() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vtweg)
    End Get
  End Property

  Public ReadOnly Property spart() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_spart)
    End Get
  End Property

  Public ReadOnly Property ktext() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktext)
    End Get
  End Property

  Public ReadOnly Property ktexl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktexl)
    End Get
  End Property

  ''' <summary>
  ''' The trio erdat, erzet and ernam and the trio aedat, aezet and aenam each use their own index
  ''' fields, so each is fetched separately.
  ''' </summary>
  Public ReadOnly Property erdat() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_erdat)
    End Get
  End Property

  Public ReadOnly Property erzet() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_erzet)
    End Get
  End Property

  Public ReadOnly Property ernam() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ernam)
    End Get
  End Property

  Public ReadOnly Property aedat() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_aedat)
    End Get
  End Property

  Public ReadOnly Property aezet() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_aezet)
    End Get
  End Property

  Public ReadOnly Property aenam() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_aenam)
    End Get
  End Property

  ''' <summary>
  ''' ktaar, ktagr, ktast and ktaer each reappear later with a _ddl form, and the last three also
  ''' with an _out form. original_ktaar and configktaar are further slots of their own.
  ''' </summary>
  Public ReadOnly Property ktaar() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktaar)
    End Get
  End Property

  Public ReadOnly Property ktagr() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktagr)
    End Get
  End Property

  Public ReadOnly Property ktast() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktast)
    End Get
  End Property

  Public ReadOnly Property ktaer() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktaer)
    End Get
  End Property

  ''' <summary>
  ''' It shares the slot name tdid with S10_cvtext but uses S10_customervisit's own index field, so
  ''' the two numbers need not match.
  ''' </summary>
  Public ReadOnly Property tdid() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_tdid)
    End Get
  End Property

  ''' <summary>
  ''' vdateymd, vdate, vdate2, vtime and vtime2 are five distinct slots, and vtime also has
  ''' vtime_out. Nothing here converts between these forms or keeps them consistent.
  ''' </summary>
  Public ReadOnly Property vdateymd() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vdateymd)
    End Get
  End Property

  Public ReadOnly Property vdate() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vdate)
    End Get
  End Property

  Public ReadOnly Property vdate2() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vdate2)
    End Get
  End Property

  Public ReadOnly Property vtime() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vtime)
    End Get
  End Property

  Public ReadOnly Property vtime2() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vtime2)
    End Get
  End Property

  ''' <summary>
  ''' kunnr also has kunnr_string, kunnr_out, kunnr_name1 and kunnr_ort01 below. kunnr_name1 and
  ''' kunnr_ort01 are separate from the later name1 and ort01 slots.
  ''' </summary>
  Public ReadOnly Property kunnr() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_kunnr)
    End Get
  End Property

  Public ReadOnly Property original_ktaar() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_original_ktaar)
    End Get
  End Property

  Public ReadOnly Property configktaar() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_configktaar)
    End Get
  End Property

  ''' <summary>
  ''' Properties ending in _html return only the slot; no markup is built or checked in this class.
  ''' </summary>
  Public ReadOnly Property attendees_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_attendees_html)
    End Get
  End Property

  Public ReadOnly Property attendees_exchange() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_attendees_exchange)
    End Get
  End Property

  Public ReadOnly Property texts_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_texts_html)
    End Get
  End Property

  Public ReadOnly Property texts80_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_texts80_html)
    End Get
  End Property

  Public ReadOnly Property cvtexts() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_cvtexts)
    End Get
  End Property

  Public ReadOnly Property pdf_texts() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pdf_texts)
    End Get
  End Property

  ''' <summary>
  ''' These three follow the same base, _input_html and _print_html pattern as the campaign blocks
  ''' below, with classification_values and atnamlist as further separate slots.
  ''' </summary>
  Public ReadOnly Property classification_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_classification_html)
    End Get
  End Property

  Public ReadOnly Property classification_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_classification_input_html)
    End Get
  End Property

  Public ReadOnly Property classification_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_classification_print_html)
    End Get
  End Property

  Public ReadOnly Property atnamlist() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_atnamlist)
    End Get
  End Property

  Public ReadOnly Property erpvbeln() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_erpvbeln)
    End Get
  End Property

  Public ReadOnly Property attachment_indicator() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_attachment_indicator)
    End Get
  End Property

  Public ReadOnly Property classification_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_classification_values)
    End Get
  End Property

  Public ReadOnly Property kunnr_string() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_kunnr_string)
    End Get
  End Property

  Public ReadOnly Property kunnr_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_kunnr_out)
    End Get
  End Property

  Public ReadOnly Property kunnr_name1() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_kunnr_name1)
    End Get
  End Property

  Public ReadOnly Property kunnr_ort01() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_kunnr_ort01)
    End Get
  End Property

  Public ReadOnly Property ktagr_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktagr_out)
    End Get
  End Property

  Public ReadOnly Property vtime_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_vtime_out)
    End Get
  End Property

  Public ReadOnly Property ktast_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktast_out)
    End Get
  End Property

  Public ReadOnly Property ktaer_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktaer_out)
    End Get
  End Property

  Public ReadOnly Property admin_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_admin_html)
    End Get
  End Property

  Public ReadOnly Property status_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_status_html)
    End Get
  End Property

  Public ReadOnly Property copyvisit() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_copyvisit)
    End Get
  End Property

  ''' <summary>
  ''' Flags like this come back as Slot objects too, so callers have to read their value from the
  ''' Slot; nothing here converts them to Boolean.
  ''' </summary>
  Public ReadOnly Property is_from_calendar() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_from_calendar)
    End Get
  End Property

  Public ReadOnly Property is_saved() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_saved)
    End Get
  End Property

  Public ReadOnly Property calling_screen() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_calling_screen)
    End Get
  End Property

  ''' <summary>
  ''' Like every property here these return slots, and this class neither knows nor checks what kind
  ''' of value a slot holds.
  ''' </summary>
  Public ReadOnly Property mys10cis() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_mys10cis)
    End Get
  End Property

  Public ReadOnly Property mysapdialog() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_mysapdialog)
    End Get
  End Property

  ''' <summary>
  ''' This is distinct from contacts_ddl, customercontacts, contacts_input and contacts_output
  ''' further down, and from S10_debitor's contacts, since each uses its own index field.
  ''' </summary>
  Public ReadOnly Property contacts() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_contacts)
    End Get
  End Property

  Public ReadOnly Property cssclass() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_cssclass)
    End Get
  End Property

  Public ReadOnly Property highlight() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_highlight)
    End Get
  End Property

  Public ReadOnly Property startdate() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_startdate)
    End Get
  End Property

  Public ReadOnly Property enddate() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_enddate)
    End Get
  End Property

  ''' <summary>
  ''' is_deleted, is_new, is_changed, is_added and is_holiday are five independent slots. Nothing
  ''' here prevents several of them from being set at once.
  ''' </summary>
  Public ReadOnly Property is_deleted() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_deleted)
    End Get
  End Property

  Public ReadOnly Property is_new() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_new)
    End Get
  End Property

  Public ReadOnly Property is_changed() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_changed)
    End Get
  End Property

  Public ReadOnly Property is_added() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_added)
    End Get
  End Property

  Public ReadOnly Property is_holiday() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_is_holiday)
    End Get
  End Property

  Public ReadOnly Property name1() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_name1)
    End Get
  End Property

  Public ReadOnly Property pstlz() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pstlz)
    End Get
  End Property

  Public ReadOnly Property ort01() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ort01)
    End Get
  End Property

  Public ReadOnly Property stras() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_stras)
    End Get
  End Property

  Public ReadOnly Property visitid_out() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_visitid_out)
    End Get
  End Property

  Public ReadOnly Property exchange_visitid() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_exchange_visitid)
    End Get
  End Property

  ''' <summary>
  ''' There are eight numbered campaign slots, each with matching _input_html, _print_html and
  ''' _values slots below. Adding a ninth takes a new index field in S10_customervisit and one
  ''' property in each of the four groups.
  ''' </summary>
  Public ReadOnly Property campaign1() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign1)
    End Get
  End Property

  Public ReadOnly Property campaign2() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign2)
    End Get
  End Property

  Public ReadOnly Property campaign3() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign3)
    End Get
  End Property

  Public ReadOnly Property campaign4() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign4)
    End Get
  End Property

  Public ReadOnly Property campaign5() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign5)
    End Get
  End Property

  Public ReadOnly Property campaign6() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign6)
    End Get
  End Property

  Public ReadOnly Property campaign7() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign7)
    End Get
  End Property

  Public ReadOnly Property campaign8() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign8)
    End Get
  End Property

  ''' <summary>
  ''' The input form of each campaign uses its own index field, numbered to match campaign1 to
  ''' campaign8.
  ''' </summary>
  Public ReadOnly Property campaign1_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign1_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign2_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign2_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign3_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign3_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign4_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign4_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign5_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign5_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign6_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign6_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign7_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign7_input_html)
    End Get
  End Property

  Public ReadOnly Property campaign8_input_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign8_input_html)
    End Get
  End Property

  ''' <summary>
  ''' The print form of each campaign has its own slot, separate from the input form.
  ''' </summary>
  Public ReadOnly Property campaign1_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign1_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign2_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign2_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign3_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign3_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign4_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign4_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign5_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign5_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign6_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign6_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign7_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign7_print_html)
    End Get
  End Property

  Public ReadOnly Property campaign8_print_html() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign8_print_html)
    End Get
  End Property

  ''' <summary>
  ''' The values slot of each campaign completes the four slots per campaign number.
  ''' </summary>
  Public ReadOnly Property campaign1_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign1_values)
    End Get
  End Property

  Public ReadOnly Property campaign2_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign2_values)
    End Get
  End Property

  Public ReadOnly Property campaign3_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign3_values)
    End Get
  End Property

  Public ReadOnly Property campaign4_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign4_values)
    End Get
  End Property

  Public ReadOnly Property campaign5_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign5_values)
    End Get
  End Property

  Public ReadOnly Property campaign6_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign6_values)
    End Get
  End Property

  Public ReadOnly Property campaign7_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign7_values)
    End Get
  End Property

  Public ReadOnly Property campaign8_values() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_campaign8_values)
    End Get
  End Property

  ''' <summary>
  ''' The _ddl properties cover ktaar, ktagr, ktast, ktaer, ttxit, pers1, pers2 and contacts; ttxit
  ''' appears in this class only in that form.
  ''' </summary>
  Public ReadOnly Property ktaar_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktaar_ddl)
    End Get
  End Property

  Public ReadOnly Property ktagr_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktagr_ddl)
    End Get
  End Property

  Public ReadOnly Property ktast_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktast_ddl)
    End Get
  End Property

  Public ReadOnly Property ktaer_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ktaer_ddl)
    End Get
  End Property

  Public ReadOnly Property ttxit_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_ttxit_ddl)
    End Get
  End Property

  Public ReadOnly Property pers1_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers1_ddl)
    End Get
  End Property

  Public ReadOnly Property pers2_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers2_ddl)
    End Get
  End Property

  ''' <summary>
  ''' pers1 and pers2 each come in _ddl, _visit and _sel forms, six slots in all, each with its own
  ''' index field.
  ''' </summary>
  Public ReadOnly Property pers1_visit() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers1_visit)
    End Get
  End Property

  Public ReadOnly Property pers2_visit() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers2_visit)
    End Get
  End Property

  Public ReadOnly Property pers1_sel() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers1_sel)
    End Get
  End Property

  Public ReadOnly Property pers2_sel() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_pers2_sel)
    End Get
  End Property

  Public ReadOnly Property dbpremv() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_dbpremv)
    End Get
  End Property

  Public ReadOnly Property contacts_ddl() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_contacts_ddl)
    End Get
  End Property

  Public ReadOnly Property customercontacts() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_customercontacts)
    End Get
  End Property

  ''' <summary>
  ''' The input and output slots are read independently, and this class moves nothing from one to
  ''' the other; the same holds for rfc_input and rfc_output.
  ''' </summary>
  Public ReadOnly Property contacts_input() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_contacts_input)
    End Get
  End Property

  Public ReadOnly Property contacts_output() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_contacts_output)
    End Get
  End Property

  Public ReadOnly Property rfc_input() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_rfc_input)
    End Get
  End Property

  Public ReadOnly Property rfc_output() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_rfc_output)
    End Get
  End Property

  Public ReadOnly Property visitdetailaddon1() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_visitdetailaddon1)
    End Get
  End Property

  ''' <summary>
  ''' Like the rest, it looks its number up on each read, so properties can be added or reordered
  ''' without affecting the others.
  ''' </summary>
  Public ReadOnly Property rfcmessages() As Slot
    Get
      Return ic.SlotByIndex(S10_customervisit.slotindex_rfcmessages)
    End Get
  End Property

End Class
