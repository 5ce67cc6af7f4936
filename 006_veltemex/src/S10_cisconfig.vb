Imports NormeLor
''' <summary>
''' Settings class in which each property reads or writes ic through one slot index, using
''' StringByIndex, BooleanByIndex, IntegerByIndex or ObjectByIndex. The property holds no backing
''' field of its own. Each index lives in a Shared field and is filled by Initialize_slotindex. Two
''' properties touch the same slot only when their indexes are equal.
''' </summary>
Public Class S10_cisconfig
    Inherits Any
    ''' <summary>
    ''' Sets only the base class name and looks up no slot index. A new instance works correctly
    ''' only if Initialize_slotindex has already run, on this or any other instance.
    ''' </summary>
    Public Sub New()
        ' This literal is the type name without its S10_ prefix. It is written out here rather
        ' than taken from the type, so renaming the class leaves it unchanged.
        MyBase.S10classname = "cisconfig"
    End Sub
    ''' <summary>
    ''' There is one Integer per slot. The fields are Shared, so one set of indexes serves every
    ''' instance. They are Friend, so any code in the assembly can read or overwrite them. Until
    ''' Initialize_slotindex runs, each field holds the Integer default of 0. At that point
    ''' slotindex_projekt and slotindex_smtp_port are both 0, so projekt and smtp_port pass the same
    ''' index to ic.
    ''' </summary>
    Friend Shared slotindex_myuser As Integer
    ''' <summary>
    ''' Only the projekt getter and setter read this field. Within this class only
    ''' Initialize_slotindex assigns it. Once set, it keeps its index until that method runs again
    ''' or other code in the assembly writes the field directly.
    ''' </summary>
    Friend Shared slotindex_projekt As Integer
    Friend Shared slotindex_rootpath As Integer
    Friend Shared slotindex_configpath As Integer
    ''' <summary>
    ''' From bukrs_default down to reportcond_default, these fields back String properties that hold
    ''' one value each. Every field here is a plain Integer, so the declaration alone never shows
    ''' which accessor the matching property passes it to; only the property body tells.
    ''' </summary>
    Friend Shared slotindex_bukrs_default As Integer
    Friend Shared slotindex_maber_default As Integer
    Friend Shared slotindex_vtweg_default As Integer
    Friend Shared slotindex_vkorg_default As Integer
    Friend Shared slotindex_spart_default As Integer
    Friend Shared slotindex_kkber_default As Integer
    Friend Shared slotindex_hci_default As Integer
    Friend Shared slotindex_reportcond_default As Integer
    ''' <summary>
    ''' The seven auartva fields starting here back seven separate String properties. If two of
    ''' their lookup literals in Initialize_slotindex were made equal, both fields would receive
    ''' whatever IndexByName returns for that one name, and the two properties would then use the
    ''' same slot.
    ''' </summary>
    Friend Shared slotindex_auartva01_default As Integer
    Friend Shared slotindex_auartva01list_default As Integer
    Friend Shared slotindex_auartva02list_default As Integer
    Friend Shared slotindex_auartva01list2_default As Integer
    Friend Shared slotindex_auartva11list_default As Integer
    Friend Shared slotindex_auartva12list_default As Integer
    Friend Shared slotindex_auartva21list_default As Integer
    Friend Shared slotindex_auartva22list_default As Integer
    Friend Shared slotindex_parvw_ve_default As Integer
    Friend Shared slotindex_parvw_zm_default As Integer
    Friend Shared slotindex_relationships_default As Integer
    ''' <summary>
    ''' matnrzeropad_default, maxdisplay_default and maxdisplaymobile_default back String
    ''' properties. Their indexes are only ever passed to StringByIndex in this class, whatever kind
    ''' of value the stored text represents.
    ''' </summary>
    Friend Shared slotindex_matnrzeropad_default As Integer
    Friend Shared slotindex_maxdisplay_default As Integer
    Friend Shared slotindex_maxdisplaymobile_default As Integer
    ''' <summary>
    ''' The seven selection fields from here through slotindex_pernrselection_offers back Boolean
    ''' properties. Their indexes reach ic only through BooleanByIndex, both when a property is read
    ''' and when it is written.
    ''' </summary>
    Friend Shared slotindex_userselection_visits As Integer
    Friend Shared slotindex_userselection_allvisits As Integer
    Friend Shared slotindex_userselection_inquiries As Integer
    Friend Shared slotindex_userselection_offers As Integer
    Friend Shared slotindex_userselection_orders As Integer
    Friend Shared slotindex_pernrselection_inquiries As Integer
    Friend Shared slotindex_pernrselection_offers As Integer
    Friend Shared slotindex_reportcurrentcustomer As Integer
    ''' <summary>
    ''' qmart_default and iwart_default hold one value each. The qmart lists for complaints and
    ''' notifications use their own fields, declared further down, so these two indexes serve only
    ''' the single-value properties.
    ''' </summary>
    Friend Shared slotindex_qmart_default As Integer
    Friend Shared slotindex_iwart_default As Integer
    ''' <summary>
    ''' The contact and persons fields form two parallel groups, each with default, default_ext,
    ''' class and klart members. Only persons adds partnertype and partnergroup, which have no
    ''' contact counterpart here.
    ''' </summary>
    Friend Shared slotindex_contact_ktaar_default As Integer
    Friend Shared slotindex_contact_ktaar_default_ext As Integer
    Friend Shared slotindex_contact_class_default As Integer
    Friend Shared slotindex_contact_klart_default As Integer
    Friend Shared slotindex_persons_default As Integer
    Friend Shared slotindex_persons_default_ext As Integer
    Friend Shared slotindex_persons_class_default As Integer
    Friend Shared slotindex_persons_klart_default As Integer
    Friend Shared slotindex_persons_partnertype_default As Integer
    Friend Shared slotindex_persons_partnergroup_default As Integer
    ''' <summary>
    ''' Eight archive fields follow: four object types and four maximum counts, one of each for
    ''' inquiry, offer, order and visit. All eight back String properties, so the counts are also
    ''' passed around as text.
    ''' </summary>
    Friend Shared slotindex_archive_objtype_inquiry_default As Integer
    Friend Shared slotindex_archive_objtype_offer_default As Integer
    Friend Shared slotindex_archive_objtype_order_default As Integer
    Friend Shared slotindex_archive_objtype_visit_default As Integer
    Friend Shared slotindex_archive_maxcount_inquiry_default As Integer
    Friend Shared slotindex_archive_maxcount_offer_default As Integer
    Friend Shared slotindex_archive_maxcount_order_default As Integer
    Friend Shared slotindex_archive_maxcount_visit_default As Integer
    ''' <summary>
    ''' This starts the per-area lists. Each area has its own field, so an index set for one area's
    ''' list is never reused for another.
    ''' </summary>
    Friend Shared slotindex_customervkorglist As Integer
    Friend Shared slotindex_customervtweglist As Integer
    Friend Shared slotindex_customerspartlist As Integer
    Friend Shared slotindex_maststlanlist As Integer
    Friend Shared slotindex_eqststlanlist As Integer
    Friend Shared slotindex_visitvkorglist As Integer
    Friend Shared slotindex_visitvtweglist As Integer
    Friend Shared slotindex_visitspartlist As Integer
    Friend Shared slotindex_inquiryvkorglist As Integer
    Friend Shared slotindex_inquiryvtweglist As Integer
    Friend Shared slotindex_inquiryspartlist As Integer
    Friend Shared slotindex_inquiryauartlist As Integer
    Friend Shared slotindex_offervkorglist As Integer
    Friend Shared slotindex_offervtweglist As Integer
    Friend Shared slotindex_offerspartlist As Integer
    Friend Shared slotindex_offerauartlist As Integer
    Friend Shared slotindex_ordervkorglist As Integer
    Friend Shared slotindex_ordervtweglist As Integer
    Friend Shared slotindex_orderspartlist As Integer
    Friend Shared slotindex_orderauartlist As Integer
    Friend Shared slotindex_salesvkorglist As Integer
    Friend Shared slotindex_salesvtweglist As Integer
    Friend Shared slotindex_salesspartlist As Integer
    Friend Shared slotindex_contractvkorglist As Integer
    Friend Shared slotindex_contractvtweglist As Integer
    Friend Shared slotindex_contractspartlist As Integer
    Friend Shared slotindex_complaintvkorglist As Integer
    Friend Shared slotindex_complaintvtweglist As Integer
    Friend Shared slotindex_complaintspartlist As Integer
    Friend Shared slotindex_complaintqmartlist As Integer
    ''' <summary>
    ''' complaintmaxage is the one field in the complaint group whose name does not end in list. Its
    ''' property still uses StringByIndex, like the lists around it, so nothing about its index
    ''' marks it as a number.
    ''' </summary>
    Friend Shared slotindex_complaintmaxage As Integer
    Friend Shared slotindex_notificationvkorglist As Integer
    Friend Shared slotindex_notificationvtweglist As Integer
    Friend Shared slotindex_notificationspartlist As Integer
    Friend Shared slotindex_notificationqmartlist As Integer
    Friend Shared slotindex_notificationmaxage As Integer
    Friend Shared slotindex_uservkorglist As Integer
    Friend Shared slotindex_uservtweglist As Integer
    Friend Shared slotindex_userspartlist As Integer
    ''' <summary>
    ''' The seven campaigns fields back six String properties and one Boolean,
    ''' campaigns_mycustomers. A caller must go through the matching property, because the field
    ''' itself does not record which accessor fits its slot.
    ''' </summary>
    Friend Shared slotindex_campaigns As Integer
    Friend Shared slotindex_campaigns_ext As Integer
    Friend Shared slotindex_campaigns_charstatus As Integer
    Friend Shared slotindex_campaigns_longtext As Integer
    Friend Shared slotindex_campaigns_textid As Integer
    Friend Shared slotindex_campaigns_language As Integer
    Friend Shared slotindex_campaigns_mycustomers As Integer
    ''' <summary>
    ''' The five leads fields back String properties. receiverrole and senderrole each have their
    ''' own field, so the two roles are stored apart and may hold different or equal text.
    ''' </summary>
    Friend Shared slotindex_leads_inquirytype As Integer
    Friend Shared slotindex_leads_partnerroles As Integer
    Friend Shared slotindex_leads_receiverrole As Integer
    Friend Shared slotindex_leads_senderrole As Integer
    Friend Shared slotindex_leads_statusprofile As Integer
    Friend Shared slotindex_openitembukrslist As Integer
    Friend Shared slotindex_openitemumskzlist As Integer
    ''' <summary>
    ''' The four sapconnect fields back String properties, including the client and password slots.
    ''' No value in this group is passed to IntegerByIndex or BooleanByIndex.
    ''' </summary>
    Friend Shared slotindex_sapconnect As Integer
    Friend Shared slotindex_sapconnectclient As Integer
    Friend Shared slotindex_sapconnectuser As Integer
    Friend Shared slotindex_sapconnectpassword As Integer
    ''' <summary>
    ''' Of the seven smtp fields, host, username, password, sender_email and sender_name back String
    ''' properties. smtp_port backs an Integer property and smtp_ssl_enabled a Boolean one, so three
    ''' different accessors serve this one group.
    ''' </summary>
    Friend Shared slotindex_smtp_host As Integer
    Friend Shared slotindex_smtp_port As Integer
    Friend Shared slotindex_smtp_username As Integer
    Friend Shared slotindex_smtp_password As Integer
    Friend Shared slotindex_smtp_sender_email As Integer
    Friend Shared slotindex_smtp_sender_name As Integer
    Friend Shared slotindex_smtp_ssl_enabled As Integer
    ''' <summary>
    ''' calendar_sync_tool and the exchange fields after it back String properties, except
    ''' exchange_impersonation, exhange_showdebuginfo and exchange_send_email, whose properties go
    ''' through BooleanByIndex.
    ''' </summary>
    Friend Shared slotindex_calendar_sync_tool As Integer
    Friend Shared slotindex_exchange_url As Integer
    Friend Shared slotindex_exchange_username As Integer
    Friend Shared slotindex_exchange_password As Integer
    Friend Shared slotindex_exchange_impersonation As Integer
    ''' <summary>
    ''' The field, the property and the slot name all use this exact spelling. Only the string in
    ''' Initialize_slotindex takes part in the lookup.
    ''' </summary>
    Friend Shared slotindex_exhange_showdebuginfo As Integer
    Friend Shared slotindex_exchange_send_email As Integer
    Friend Shared slotindex_exchange_365_service_url As Integer
    Friend Shared slotindex_exchange_client_id As Integer
    Friend Shared slotindex_exchange_tenant_id As Integer
    Friend Shared slotindex_exchange_client_secret As Integer
    ''' <summary>
    ''' viss001_default and viss001material_default back two String properties with separate
    ''' indexes, and each is looked up by its own literal.
    ''' </summary>
    Friend Shared slotindex_viss001_default As Integer
    Friend Shared slotindex_viss001material_default As Integer
    ''' <summary>
    ''' administrators backs a single String property. Any splitting of its text into separate
    ''' entries happens outside this class, because its index is only ever passed to StringByIndex.
    ''' </summary>
    Friend Shared slotindex_administrators As Integer
    ''' <summary>
    ''' The fourteen fields from firmenname to email form the address block. Each backs a String
    ''' property, and they are declared in the same order in which Initialize_slotindex looks them
    ''' up.
    ''' </summary>
    Friend Shared slotindex_firmenname As Integer
    Friend Shared slotindex_strasse As Integer
    Friend Shared slotindex_postleitzahl As Integer
    Friend Shared slotindex_ort As Integer
    Friend Shared slotindex_land As Integer
    Friend Shared slotindex_telefon1 As Integer
    Friend Shared slotindex_fax1 As Integer
    Friend Shared slotindex_internet As Integer
    Friend Shared slotindex_ansprechpartner As Integer
    Friend Shared slotindex_sonstiges As Integer
    Friend Shared slotindex_telefon2 As Integer
    Friend Shared slotindex_mobil As Integer
    Friend Shared slotindex_fax2 As Integer
    Friend Shared slotindex_email As Integer
    ''' <summary>
    ''' ufilename, logo and logosrc, and after them ufilename2, logonbild and logonbildsrc, are six
    ''' separate fields. An index set for one never changes another, so each group of three has to
    ''' be written as three separate calls.
    ''' </summary>
    Friend Shared slotindex_ufilename As Integer
    Friend Shared slotindex_logo As Integer
    Friend Shared slotindex_logosrc As Integer
    Friend Shared slotindex_ufilename2 As Integer
    Friend Shared slotindex_logonbild As Integer
    Friend Shared slotindex_logonbildsrc As Integer
    ''' <summary>
    ''' path_logonscreens backs a String property of its own and is looked up by name like the
    ''' fields before it.
    ''' </summary>
    Friend Shared slotindex_path_logonscreens As Integer
    ''' <summary>
    ''' Eight ticket fields follow. validindays and the two generate lengths back Integer properties
    ''' and the other five back Boolean ones, so no ticket setting in this class is held as text.
    ''' </summary>
    Friend Shared slotindex_tickets_validindays As Integer
    Friend Shared slotindex_tickets_onlynewestvalid As Integer
    Friend Shared slotindex_tickets_generate_minlength As Integer
    Friend Shared slotindex_tickets_generate_maxlength As Integer
    Friend Shared slotindex_tickets_generate_usedigits As Integer
    Friend Shared slotindex_tickets_generate_usecapital As Integer
    Friend Shared slotindex_tickets_accept_addon As Integer
    Friend Shared slotindex_tickets_deactivated As Integer
    ''' <summary>
    ''' restriction_mycustomers backs a Boolean property, as campaigns_mycustomers does. The two
    ''' fields are looked up by different names, so they point at different slots unless IndexByName
    ''' returns the same number for both.
    ''' </summary>
    Friend Shared slotindex_restriction_mycustomers As Integer
    ''' <summary>
    ''' The three expenses fields back String properties, each with its own index.
    ''' </summary>
    Friend Shared slotindex_expenses_morei As Integer
    Friend Shared slotindex_expenses_schem As Integer
    Friend Shared slotindex_expenses_tabkostl As Integer
    ''' <summary>
    ''' The service fields start here and run to slotindex_service_contacts_we. All of them back
    ''' String properties except the last two, service_contacts_ag and service_contacts_we, which
    ''' back Boolean ones.
    ''' </summary>
    Friend Shared slotindex_service_werks As Integer
    Friend Shared slotindex_service_werkslist As Integer
    Friend Shared slotindex_service_verwe As Integer
    Friend Shared slotindex_service_auartlist As Integer
    Friend Shared slotindex_service_auartlist2 As Integer
    Friend Shared slotindex_service_auartevent As Integer
    Friend Shared slotindex_service_auartlistconf As Integer
    Friend Shared slotindex_service_auartlistrefurb As Integer
    Friend Shared slotindex_service_refreshtime As Integer
    ''' <summary>
    ''' The lstar fields, with service_bemottravel among them, back String properties. Neither the
    ''' field nor the accessor tells a list slot from a single-value slot.
    ''' </summary>
    Friend Shared slotindex_service_lstarlist As Integer
    Friend Shared slotindex_service_lstarlistetc As Integer
    Friend Shared slotindex_service_lstartravel As Integer
    Friend Shared slotindex_service_bemottravel As Integer
    Friend Shared slotindex_service_lstarholiday As Integer
    Friend Shared slotindex_service_lstartravellist As Integer
    Friend Shared slotindex_service_lstargroupabs As Integer
    Friend Shared slotindex_service_lstarselect As Integer
    Friend Shared slotindex_service_spartspareparts As Integer
    Friend Shared slotindex_service_auartspareparts As Integer
    Friend Shared slotindex_service_deliveryplant As Integer
    Friend Shared slotindex_service_carplant As Integer
    Friend Shared slotindex_service_carlgort As Integer
    Friend Shared slotindex_service_lgortcentral As Integer
    Friend Shared slotindex_service_auartconsi As Integer
    Friend Shared slotindex_service_blartconsi As Integer
    ''' <summary>
    ''' The seven bwart fields from here to service_bwartpdf back String properties, including the
    ''' numbered car variants.
    ''' </summary>
    Friend Shared slotindex_service_bwartres As Integer
    Friend Shared slotindex_service_bwartord As Integer
    Friend Shared slotindex_service_bwartcar As Integer
    Friend Shared slotindex_service_bwartcar1 As Integer
    Friend Shared slotindex_service_bwartcar2 As Integer
    Friend Shared slotindex_service_bwartlist As Integer
    Friend Shared slotindex_service_bwartpdf As Integer
    Friend Shared slotindex_service_sysstatlist As Integer
    Friend Shared slotindex_service_appstatlist As Integer
    ''' <summary>
    ''' The seven appstat fields from here to service_appstat_sto back String properties, each with
    ''' its own index and its own lookup literal.
    ''' </summary>
    Friend Shared slotindex_service_appstat_new As Integer
    Friend Shared slotindex_service_appstat_acc As Integer
    Friend Shared slotindex_service_appstat_wrk As Integer
    Friend Shared slotindex_service_appstat_cls As Integer
    Friend Shared slotindex_service_appstat_rev As Integer
    Friend Shared slotindex_service_appstat_res As Integer
    Friend Shared slotindex_service_appstat_sto As Integer
    Friend Shared slotindex_service_statlanguage As Integer
    Friend Shared slotindex_service_emailaddress As Integer
    Friend Shared slotindex_service_statlongtext As Integer
    Friend Shared slotindex_service_neworder_emailaddress As Integer
    Friend Shared slotindex_service_contacts_ag As Integer
    Friend Shared slotindex_service_contacts_we As Integer
    ''' <summary>
    ''' The seventeen tab fields from tab_suche to tab_reports back Boolean properties.
    ''' tab_visibility, declared later among the search fields, is a String and is not part of this
    ''' run.
    ''' </summary>
    Friend Shared slotindex_tab_suche As Integer
    Friend Shared slotindex_tab_monitor As Integer
    Friend Shared slotindex_tab_calendar As Integer
    Friend Shared slotindex_tab_visits As Integer
    Friend Shared slotindex_tab_inquiries As Integer
    Friend Shared slotindex_tab_offers As Integer
    Friend Shared slotindex_tab_orders As Integer
    Friend Shared slotindex_tab_material As Integer
    Friend Shared slotindex_tab_spesen As Integer
    Friend Shared slotindex_tab_serviceorder As Integer
    Friend Shared slotindex_tab_absence As Integer
    Friend Shared slotindex_tab_matres As Integer
    Friend Shared slotindex_tab_servicelist As Integer
    Friend Shared slotindex_tab_faktura As Integer
    Friend Shared slotindex_tab_campaigns As Integer
    Friend Shared slotindex_tab_drucker As Integer
    Friend Shared slotindex_tab_reports As Integer
    ''' <summary>
    ''' The five customersearch fields and materialsearch_inquiry_default back String properties.
    ''' This includes selcount, whose text this class never reads as a number.
    ''' </summary>
    Friend Shared slotindex_customersearch_selcount_default As Integer
    Friend Shared slotindex_customersearch_country_default As Integer
    Friend Shared slotindex_customersearch_braco_default As Integer
    Friend Shared slotindex_customersearch_lifsd_default As Integer
    Friend Shared slotindex_customersearch_loevm_default As Integer
    Friend Shared slotindex_materialsearch_inquiry_default As Integer
    ''' <summary>
    ''' Six layout_page fields follow, then fourteen layout fields for objects, including
    ''' layout_change_contact. All twenty back String properties.
    ''' </summary>
    Friend Shared slotindex_layout_page_tiles As Integer
    Friend Shared slotindex_layout_page_customers As Integer
    Friend Shared slotindex_layout_page_overview As Integer
    Friend Shared slotindex_layout_page_product As Integer
    Friend Shared slotindex_layout_page_account As Integer
    Friend Shared slotindex_layout_page_pdf As Integer
    Friend Shared slotindex_layout_object_inquiry As Integer
    Friend Shared slotindex_layout_object_offer As Integer
    Friend Shared slotindex_layout_object_order As Integer
    Friend Shared slotindex_layout_object_material As Integer
    Friend Shared slotindex_layout_object_equipment As Integer
    Friend Shared slotindex_layout_object_inquiry_item As Integer
    Friend Shared slotindex_layout_object_offer_item As Integer
    Friend Shared slotindex_layout_object_order_item As Integer
    Friend Shared slotindex_layout_object_visit As Integer
    Friend Shared slotindex_layout_object_contact As Integer
    Friend Shared slotindex_layout_change_contact As Integer
    Friend Shared slotindex_layout_object_complaint As Integer
    Friend Shared slotindex_layout_object_customerinfo As Integer
    Friend Shared slotindex_layout_object_equipmentorder As Integer
    ''' <summary>
    ''' no_contact_selection and show_layout_parts back Boolean properties. They are placed between
    ''' the layout strings and the snnn fields.
    ''' </summary>
    Friend Shared slotindex_no_contact_selection As Integer
    Friend Shared slotindex_show_layout_parts As Integer
    ''' <summary>
    ''' The six snnn fields back three Boolean properties, for sales, orderentry and ordercount, and
    ''' three String ones, for years, factor and prodh.
    ''' </summary>
    Friend Shared slotindex_snnn_sales As Integer
    Friend Shared slotindex_snnn_orderentry As Integer
    Friend Shared slotindex_snnn_ordercount As Integer
    Friend Shared slotindex_snnn_years As Integer
    Friend Shared slotindex_snnn_factor As Integer
    Friend Shared slotindex_snnn_prodh As Integer
    Friend Shared slotindex_tab_visibility As Integer
    ''' <summary>
    ''' search_country, search_attributes and search_precondition back String properties.
    ''' search_country is looked up separately from customersearch_country_default.
    ''' </summary>
    Friend Shared slotindex_search_country As Integer
    Friend Shared slotindex_search_attributes As Integer
    Friend Shared slotindex_search_precondition As Integer
    Friend Shared slotindex_languages As Integer
    ''' <summary>
    ''' customer_hierarchy backs a String property and customer_hierarchy_sub a Boolean one, even
    ''' though they share a name stem.
    ''' </summary>
    Friend Shared slotindex_customer_hierarchy As Integer
    Friend Shared slotindex_customer_hierarchy_sub As Integer
    Friend Shared slotindex_trace_scripting As Integer
    ''' <summary>
    ''' userdefined and usertext_id back String properties, each looked up by its own literal.
    ''' </summary>
    Friend Shared slotindex_userdefined As Integer
    Friend Shared slotindex_usertext_id As Integer
    ''' <summary>
    ''' This is the last field. Adding a setting takes three matching edits: a field here, one
    ''' assignment in Initialize_slotindex with the slot name as its literal, and a property whose
    ''' getter and setter both use the new field. Without the assignment, the new field stays at 0.
    ''' </summary>
    Friend Shared slotindex_demo_default_kunnr As Integer
    ''' <summary>
    ''' Turns every slot name into its index and stores it in the Shared fields. It must run before
    ''' any property is read or written; otherwise every property uses index 0. The targets are
    ''' Shared, so a call through any instance replaces the indexes for all instances. Every
    ''' instance is therefore expected to use the slot layout that this call reads. Only the string
    ''' literals below take part in the lookup; the property names play no part.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' myuser is looked up the same way as the text slots, even though its property uses
        ' ObjectByIndex. Nothing in the index records which accessor a slot needs.
        slotindex_myuser = ic.IndexByName("myuser")
        ' None of these assignments reads another slotindex field, so the index each line stores
        ' does not depend on the lines before it. If an IndexByName call throws, the lines after
        ' it do not run, and their fields keep their earlier values, which are 0 on a first call.
        slotindex_projekt = ic.IndexByName("projekt")
        ' Worked example: if ic.IndexByName("rootpath") returns 3, the rootpath getter then calls
        ' ic.StringByIndex(3). Any other property whose field also ends up holding 3 reads that
        ' same slot.
        slotindex_rootpath = ic.IndexByName("rootpath")
        slotindex_configpath = ic.IndexByName("configpath")
        ' This method does not compare the numbers it gets back. If IndexByName returned 7 for
        ' both bukrs_default and maber_default, those two properties would read and write one
        ' slot, and nothing here would show it.
        slotindex_bukrs_default = ic.IndexByName("bukrs_default")
        slotindex_maber_default = ic.IndexByName("maber_default")
        slotindex_vtweg_default = ic.IndexByName("vtweg_default")
        slotindex_vkorg_default = ic.IndexByName("vkorg_default")
        slotindex_spart_default = ic.IndexByName("spart_default")
        slotindex_kkber_default = ic.IndexByName("kkber_default")
        slotindex_hci_default = ic.IndexByName("hci_default")
        slotindex_reportcond_default = ic.IndexByName("reportcond_default")
        slotindex_auartva01_default = ic.IndexByName("auartva01_default")
        ' auartva01list_default and auartva01list2_default are asked for with different literals.
        ' They get two separate lookups, and their indexes are equal only if IndexByName returns
        ' the same number for both names.
        slotindex_auartva01list_default = ic.IndexByName("auartva01list_default")
        slotindex_auartva02list_default = ic.IndexByName("auartva02list_default")
        slotindex_auartva01list2_default = ic.IndexByName("auartva01list2_default")
        slotindex_auartva11list_default = ic.IndexByName("auartva11list_default")
        slotindex_auartva12list_default = ic.IndexByName("auartva12list_default")
        slotindex_auartva21list_default = ic.IndexByName("auartva21list_default")
        slotindex_auartva22list_default = ic.IndexByName("auartva22list_default")
        slotindex_parvw_ve_default = ic.IndexByName("parvw_ve_default")
        slotindex_parvw_zm_default = ic.IndexByName("parvw_zm_default")
        slotindex_relationships_default = ic.IndexByName("relationships_default")
        slotindex_matnrzeropad_default = ic.IndexByName("matnrzeropad_default")
        slotindex_maxdisplay_default = ic.IndexByName("maxdisplay_default")
        slotindex_maxdisplaymobile_default = ic.IndexByName("maxdisplaymobile_default")
        ' The index for a Boolean slot is stored exactly like one for a text slot. Whether the
        ' slot is later read with BooleanByIndex is decided only by the property that uses the
        ' field, not by this line.
        slotindex_userselection_visits = ic.IndexByName("userselection_visits")
        slotindex_userselection_allvisits = ic.IndexByName("userselection_allvisits")
        slotindex_userselection_inquiries = ic.IndexByName("userselection_inquiries")
        slotindex_userselection_offers = ic.IndexByName("userselection_offers")
        slotindex_userselection_orders = ic.IndexByName("userselection_orders")
        slotindex_pernrselection_inquiries = ic.IndexByName("pernrselection_inquiries")
        slotindex_pernrselection_offers = ic.IndexByName("pernrselection_offers")
        slotindex_reportcurrentcustomer = ic.IndexByName("reportcurrentcustomer")
        slotindex_qmart_default = ic.IndexByName("qmart_default")
        slotindex_iwart_default = ic.IndexByName("iwart_default")
        slotindex_contact_ktaar_default = ic.IndexByName("contact_ktaar_default")
        slotindex_contact_ktaar_default_ext = ic.IndexByName("contact_ktaar_default_ext")
        slotindex_contact_class_default = ic.IndexByName("contact_class_default")
        slotindex_contact_klart_default = ic.IndexByName("contact_klart_default")
        slotindex_persons_default = ic.IndexByName("persons_default")
        slotindex_persons_default_ext = ic.IndexByName("persons_default_ext")
        slotindex_persons_class_default = ic.IndexByName("persons_class_default")
        slotindex_persons_klart_default = ic.IndexByName("persons_klart_default")
        slotindex_persons_partnertype_default = ic.IndexByName("persons_partnertype_default")
        slotindex_persons_partnergroup_default = ic.IndexByName("persons_partnergroup_default")
        ' The eight archive lookups run in the same order as the archive fields are declared: the
        ' four object types first, then the four maximum counts.
        slotindex_archive_objtype_inquiry_default = ic.IndexByName("archive_objtype_inquiry_default")
        slotindex_archive_objtype_offer_default = ic.IndexByName("archive_objtype_offer_default")
        slotindex_archive_objtype_order_default = ic.IndexByName("archive_objtype_order_default")
        slotindex_archive_objtype_visit_default = ic.IndexByName("archive_objtype_visit_default")
        slotindex_archive_maxcount_inquiry_default = ic.IndexByName("archive_maxcount_inquiry_default")
        slotindex_archive_maxcount_offer_default = ic.IndexByName("archive_maxcount_offer_default")
        slotindex_archive_maxcount_order_default = ic.IndexByName("archive_maxcount_order_default")
        slotindex_archive_maxcount_visit_default = ic.IndexByName("archive_maxcount_visit_default")
        ' The per-area lookups start here. Each area's vkorg, vtweg and spart names get their own
        ' call, so changing one area's slot name affects only that area's field.
        slotindex_customervkorglist = ic.IndexByName("customervkorglist")
        slotindex_customervtweglist = ic.IndexByName("customervtweglist")
        slotindex_customerspartlist = ic.IndexByName("customerspartlist")
        slotindex_maststlanlist = ic.IndexByName("maststlanlist")
        slotindex_eqststlanlist = ic.IndexByName("eqststlanlist")
        slotindex_visitvkorglist = ic.IndexByName("visitvkorglist")
        slotindex_visitvtweglist = ic.IndexByName("visitvtweglist")
        slotindex_visitspartlist = ic.IndexByName("visitspartlist")
        slotindex_inquiryvkorglist = ic.IndexByName("inquiryvkorglist")
        slotindex_inquiryvtweglist = ic.IndexByName("inquiryvtweglist")
        slotindex_inquiryspartlist = ic.IndexByName("inquiryspartlist")
        slotindex_inquiryauartlist = ic.IndexByName("inquiryauartlist")
        slotindex_offervkorglist = ic.IndexByName("offervkorglist")
        slotindex_offervtweglist = ic.IndexByName("offervtweglist")
        slotindex_offerspartlist = ic.IndexByName("offerspartlist")
        slotindex_offerauartlist = ic.IndexByName("offerauartlist")
        slotindex_ordervkorglist = ic.IndexByName("ordervkorglist")
        slotindex_ordervtweglist = ic.IndexByName("ordervtweglist")
        slotindex_orderspartlist = ic.IndexByName("orderspartlist")
        slotindex_orderauartlist = ic.IndexByName("orderauartlist")
        slotindex_salesvkorglist = ic.IndexByName("salesvkorglist")
        slotindex_salesvtweglist = ic.IndexByName("salesvtweglist")
        slotindex_salesspartlist = ic.IndexByName("salesspartlist")
        slotindex_contractvkorglist = ic.IndexByName("contractvkorglist")
        slotindex_contractvtweglist = ic.IndexByName("contractvtweglist")
        slotindex_contractspartlist = ic.IndexByName("contractspartlist")
        slotindex_complaintvkorglist = ic.IndexByName("complaintvkorglist")
        slotindex_complaintvtweglist = ic.IndexByName("complaintvtweglist")
        slotindex_complaintspartlist = ic.IndexByName("complaintspartlist")
        slotindex_complaintqmartlist = ic.IndexByName("complaintqmartlist")
        ' complaintmaxage is looked up between complaintqmartlist and the notification lists, in
        ' the same place as its field declaration. notificationmaxage follows the same pattern
        ' five lines below.
        slotindex_complaintmaxage = ic.IndexByName("complaintmaxage")
        slotindex_notificationvkorglist = ic.IndexByName("notificationvkorglist")
        slotindex_notificationvtweglist = ic.IndexByName("notificationvtweglist")
        slotindex_notificationspartlist = ic.IndexByName("notificationspartlist")
        slotindex_notificationqmartlist = ic.IndexByName("notificationqmartlist")
        slotindex_notificationmaxage = ic.IndexByName("notificationmaxage")
        slotindex_uservkorglist = ic.IndexByName("uservkorglist")
        slotindex_uservtweglist = ic.IndexByName("uservtweglist")
        slotindex_userspartlist = ic.IndexByName("userspartlist")
        ' The campaigns lookups include campaigns_mycustomers, whose property is Boolean. Its
        ' lookup line has the same form as those for the text slots beside it.
        slotindex_campaigns = ic.IndexByName("campaigns")
        slotindex_campaigns_ext = ic.IndexByName("campaigns_ext")
        slotindex_campaigns_charstatus = ic.IndexByName("campaigns_charstatus")
        slotindex_campaigns_longtext = ic.IndexByName("campaigns_longtext")
        slotindex_campaigns_textid = ic.IndexByName("campaigns_textid")
        slotindex_campaigns_language = ic.IndexByName("campaigns_language")
        slotindex_campaigns_mycustomers = ic.IndexByName("campaigns_mycustomers")
        slotindex_leads_inquirytype = ic.IndexByName("leads_inquirytype")
        slotindex_leads_partnerroles = ic.IndexByName("leads_partnerroles")
        slotindex_leads_receiverrole = ic.IndexByName("leads_receiverrole")
        slotindex_leads_senderrole = ic.IndexByName("leads_senderrole")
        slotindex_leads_statusprofile = ic.IndexByName("leads_statusprofile")
        slotindex_openitembukrslist = ic.IndexByName("openitembukrslist")
        slotindex_openitemumskzlist = ic.IndexByName("openitemumskzlist")
        ' This method writes only the slotindex fields. It passes no value to StringByIndex or any
        ' other accessor, so the sapconnect lookups fetch positions and store no settings.
        slotindex_sapconnect = ic.IndexByName("sapconnect")
        slotindex_sapconnectclient = ic.IndexByName("sapconnectclient")
        slotindex_sapconnectuser = ic.IndexByName("sapconnectuser")
        slotindex_sapconnectpassword = ic.IndexByName("sapconnectpassword")
        slotindex_smtp_host = ic.IndexByName("smtp_host")
        ' After this line, smtp_port's index comes from the name smtp_port. If that lookup yields
        ' 42 while projekt's yields 1, the two properties no longer share the index 0 they had
        ' before this method ran.
        slotindex_smtp_port = ic.IndexByName("smtp_port")
        slotindex_smtp_username = ic.IndexByName("smtp_username")
        slotindex_smtp_password = ic.IndexByName("smtp_password")
        slotindex_smtp_sender_email = ic.IndexByName("smtp_sender_email")
        slotindex_smtp_sender_name = ic.IndexByName("smtp_sender_name")
        ' smtp_ssl_enabled is looked up after the sender fields. Its field is later passed to
        ' BooleanByIndex, while the other smtp lookups feed StringByIndex, except smtp_port, which
        ' feeds IntegerByIndex.
        slotindex_smtp_ssl_enabled = ic.IndexByName("smtp_ssl_enabled")
        slotindex_calendar_sync_tool = ic.IndexByName("calendar_sync_tool")
        slotindex_exchange_url = ic.IndexByName("exchange_url")
        slotindex_exchange_username = ic.IndexByName("exchange_username")
        slotindex_exchange_password = ic.IndexByName("exchange_password")
        slotindex_exchange_impersonation = ic.IndexByName("exchange_impersonation")
        ' This literal must stay spelled exactly as it is. Renaming the field or the property does
        ' not change the lookup, but changing this string makes the lookup ask for a different
        ' slot name.
        slotindex_exhange_showdebuginfo = ic.IndexByName("exhange_showdebuginfo")
        ' From here on, the exchange literals are spelled exchange again. Only the line above uses
        ' the exhange spelling, and each literal must match its slot name exactly.
        slotindex_exchange_send_email = ic.IndexByName("exchange_send_email")
        slotindex_exchange_365_service_url = ic.IndexByName("exchange_365_service_url")
        slotindex_exchange_client_id = ic.IndexByName("exchange_client_id")
        slotindex_exchange_tenant_id = ic.IndexByName("exchange_tenant_id")
        slotindex_exchange_client_secret = ic.IndexByName("exchange_client_secret")
        slotindex_viss001_default = ic.IndexByName("viss001_default")
        slotindex_viss001material_default = ic.IndexByName("viss001material_default")
        ' administrators is looked up once, as a single slot. However many names its text may
        ' carry, it takes up one index.
        slotindex_administrators = ic.IndexByName("administrators")
        ' The address lookups run firmenname, strasse, postleitzahl, ort and land, then telefon1
        ' and fax1 before internet. telefon2 and fax2 come later, after sonstiges, matching the
        ' field order.
        slotindex_firmenname = ic.IndexByName("firmenname")
        slotindex_strasse = ic.IndexByName("strasse")
        slotindex_postleitzahl = ic.IndexByName("postleitzahl")
        slotindex_ort = ic.IndexByName("ort")
        slotindex_land = ic.IndexByName("land")
        slotindex_telefon1 = ic.IndexByName("telefon1")
        slotindex_fax1 = ic.IndexByName("fax1")
        slotindex_internet = ic.IndexByName("internet")
        slotindex_ansprechpartner = ic.IndexByName("ansprechpartner")
        slotindex_sonstiges = ic.IndexByName("sonstiges")
        slotindex_telefon2 = ic.IndexByName("telefon2")
        slotindex_mobil = ic.IndexByName("mobil")
        slotindex_fax2 = ic.IndexByName("fax2")
        slotindex_email = ic.IndexByName("email")
        ' The logo group and the logon image group are looked up as two blocks of three:
        ' ufilename, logo and logosrc, then ufilename2, logonbild and logonbildsrc.
        slotindex_ufilename = ic.IndexByName("ufilename")
        slotindex_logo = ic.IndexByName("logo")
        slotindex_logosrc = ic.IndexByName("logosrc")
        slotindex_ufilename2 = ic.IndexByName("ufilename2")
        slotindex_logonbild = ic.IndexByName("logonbild")
        slotindex_logonbildsrc = ic.IndexByName("logonbildsrc")
        slotindex_path_logonscreens = ic.IndexByName("path_logonscreens")
        ' The ticket lookups fetch indexes for three Integer slots and five Boolean slots. The
        ' line form is the same for both kinds, because the choice of accessor lives in the
        ' properties.
        slotindex_tickets_validindays = ic.IndexByName("tickets_validindays")
        slotindex_tickets_onlynewestvalid = ic.IndexByName("tickets_onlynewestvalid")
        slotindex_tickets_generate_minlength = ic.IndexByName("tickets_generate_minlength")
        slotindex_tickets_generate_maxlength = ic.IndexByName("tickets_generate_maxlength")
        slotindex_tickets_generate_usedigits = ic.IndexByName("tickets_generate_usedigits")
        slotindex_tickets_generate_usecapital = ic.IndexByName("tickets_generate_usecapital")
        slotindex_tickets_accept_addon = ic.IndexByName("tickets_accept_addon")
        slotindex_tickets_deactivated = ic.IndexByName("tickets_deactivated")
        slotindex_restriction_mycustomers = ic.IndexByName("restriction_mycustomers")
        slotindex_expenses_morei = ic.IndexByName("expenses_morei")
        slotindex_expenses_schem = ic.IndexByName("expenses_schem")
        slotindex_expenses_tabkostl = ic.IndexByName("expenses_tabkostl")
        ' The service lookups start here and continue to service_contacts_we, forming the longest
        ' run of lookups with one shared prefix in this method.
        slotindex_service_werks = ic.IndexByName("service_werks")
        slotindex_service_werkslist = ic.IndexByName("service_werkslist")
        slotindex_service_verwe = ic.IndexByName("service_verwe")
        slotindex_service_auartlist = ic.IndexByName("service_auartlist")
        slotindex_service_auartlist2 = ic.IndexByName("service_auartlist2")
        slotindex_service_auartevent = ic.IndexByName("service_auartevent")
        slotindex_service_auartlistconf = ic.IndexByName("service_auartlistconf")
        slotindex_service_auartlistrefurb = ic.IndexByName("service_auartlistrefurb")
        slotindex_service_refreshtime = ic.IndexByName("service_refreshtime")
        slotindex_service_lstarlist = ic.IndexByName("service_lstarlist")
        slotindex_service_lstarlistetc = ic.IndexByName("service_lstarlistetc")
        slotindex_service_lstartravel = ic.IndexByName("service_lstartravel")
        slotindex_service_bemottravel = ic.IndexByName("service_bemottravel")
        slotindex_service_lstarholiday = ic.IndexByName("service_lstarholiday")
        slotindex_service_lstartravellist = ic.IndexByName("service_lstartravellist")
        slotindex_service_lstargroupabs = ic.IndexByName("service_lstargroupabs")
        slotindex_service_lstarselect = ic.IndexByName("service_lstarselect")
        slotindex_service_spartspareparts = ic.IndexByName("service_spartspareparts")
        slotindex_service_auartspareparts = ic.IndexByName("service_auartspareparts")
        slotindex_service_deliveryplant = ic.IndexByName("service_deliveryplant")
        slotindex_service_carplant = ic.IndexByName("service_carplant")
        slotindex_service_carlgort = ic.IndexByName("service_carlgort")
        slotindex_service_lgortcentral = ic.IndexByName("service_lgortcentral")
        slotindex_service_auartconsi = ic.IndexByName("service_auartconsi")
        slotindex_service_blartconsi = ic.IndexByName("service_blartconsi")
        slotindex_service_bwartres = ic.IndexByName("service_bwartres")
        slotindex_service_bwartord = ic.IndexByName("service_bwartord")
        slotindex_service_bwartcar = ic.IndexByName("service_bwartcar")
        slotindex_service_bwartcar1 = ic.IndexByName("service_bwartcar1")
        slotindex_service_bwartcar2 = ic.IndexByName("service_bwartcar2")
        slotindex_service_bwartlist = ic.IndexByName("service_bwartlist")
        slotindex_service_bwartpdf = ic.IndexByName("service_bwartpdf")
        slotindex_service_sysstatlist = ic.IndexByName("service_sysstatlist")
        slotindex_service_appstatlist = ic.IndexByName("service_appstatlist")
        ' The seven appstat lookups are separate from service_appstatlist one line above. The list
        ' and each single status therefore get independent indexes.
        slotindex_service_appstat_new = ic.IndexByName("service_appstat_new")
        slotindex_service_appstat_acc = ic.IndexByName("service_appstat_acc")
        slotindex_service_appstat_wrk = ic.IndexByName("service_appstat_wrk")
        slotindex_service_appstat_cls = ic.IndexByName("service_appstat_cls")
        slotindex_service_appstat_rev = ic.IndexByName("service_appstat_rev")
        slotindex_service_appstat_res = ic.IndexByName("service_appstat_res")
        slotindex_service_appstat_sto = ic.IndexByName("service_appstat_sto")
        slotindex_service_statlanguage = ic.IndexByName("service_statlanguage")
        slotindex_service_emailaddress = ic.IndexByName("service_emailaddress")
        slotindex_service_statlongtext = ic.IndexByName("service_statlongtext")
        slotindex_service_neworder_emailaddress = ic.IndexByName("service_neworder_emailaddress")
        slotindex_service_contacts_ag = ic.IndexByName("service_contacts_ag")
        slotindex_service_contacts_we = ic.IndexByName("service_contacts_we")
        ' The tab lookups fetch one index per tab flag. tab_visibility is looked up much later,
        ' next to search_country.
        slotindex_tab_suche = ic.IndexByName("tab_suche")
        slotindex_tab_monitor = ic.IndexByName("tab_monitor")
        slotindex_tab_calendar = ic.IndexByName("tab_calendar")
        slotindex_tab_visits = ic.IndexByName("tab_visits")
        slotindex_tab_inquiries = ic.IndexByName("tab_inquiries")
        slotindex_tab_offers = ic.IndexByName("tab_offers")
        slotindex_tab_orders = ic.IndexByName("tab_orders")
        slotindex_tab_material = ic.IndexByName("tab_material")
        slotindex_tab_spesen = ic.IndexByName("tab_spesen")
        slotindex_tab_serviceorder = ic.IndexByName("tab_serviceorder")
        slotindex_tab_absence = ic.IndexByName("tab_absence")
        slotindex_tab_matres = ic.IndexByName("tab_matres")
        slotindex_tab_servicelist = ic.IndexByName("tab_servicelist")
        slotindex_tab_faktura = ic.IndexByName("tab_faktura")
        slotindex_tab_campaigns = ic.IndexByName("tab_campaigns")
        slotindex_tab_drucker = ic.IndexByName("tab_drucker")
        slotindex_tab_reports = ic.IndexByName("tab_reports")
        ' customersearch_selcount_default is looked up like the other four customersearch
        ' defaults. Its property is a String like theirs.
        slotindex_customersearch_selcount_default = ic.IndexByName("customersearch_selcount_default")
        slotindex_customersearch_country_default = ic.IndexByName("customersearch_country_default")
        slotindex_customersearch_braco_default = ic.IndexByName("customersearch_braco_default")
        slotindex_customersearch_lifsd_default = ic.IndexByName("customersearch_lifsd_default")
        slotindex_customersearch_loevm_default = ic.IndexByName("customersearch_loevm_default")
        slotindex_materialsearch_inquiry_default = ic.IndexByName("materialsearch_inquiry_default")
        ' The layout lookups run the page slots first, then the object slots.
        ' layout_change_contact sits between layout_object_contact and layout_object_complaint
        ' here, as it does among the fields.
        slotindex_layout_page_tiles = ic.IndexByName("layout_page_tiles")
        slotindex_layout_page_customers = ic.IndexByName("layout_page_customers")
        slotindex_layout_page_overview = ic.IndexByName("layout_page_overview")
        slotindex_layout_page_product = ic.IndexByName("layout_page_product")
        slotindex_layout_page_account = ic.IndexByName("layout_page_account")
        slotindex_layout_page_pdf = ic.IndexByName("layout_page_pdf")
        slotindex_layout_object_inquiry = ic.IndexByName("layout_object_inquiry")
        slotindex_layout_object_offer = ic.IndexByName("layout_object_offer")
        slotindex_layout_object_order = ic.IndexByName("layout_object_order")
        slotindex_layout_object_material = ic.IndexByName("layout_object_material")
        slotindex_layout_object_equipment = ic.IndexByName("layout_object_equipment")
        slotindex_layout_object_inquiry_item = ic.IndexByName("layout_object_inquiry_item")
        slotindex_layout_object_offer_item = ic.IndexByName("layout_object_offer_item")
        slotindex_layout_object_order_item = ic.IndexByName("layout_object_order_item")
        slotindex_layout_object_visit = ic.IndexByName("layout_object_visit")
        slotindex_layout_object_contact = ic.IndexByName("layout_object_contact")
        slotindex_layout_change_contact = ic.IndexByName("layout_change_contact")
        slotindex_layout_object_complaint = ic.IndexByName("layout_object_complaint")
        slotindex_layout_object_customerinfo = ic.IndexByName("layout_object_customerinfo")
        slotindex_layout_object_equipmentorder = ic.IndexByName("layout_object_equipmentorder")
        slotindex_no_contact_selection = ic.IndexByName("no_contact_selection")
        slotindex_show_layout_parts = ic.IndexByName("show_layout_parts")
        ' The snnn lookups fetch indexes for three Boolean and three String properties in a single
        ' run.
        slotindex_snnn_sales = ic.IndexByName("snnn_sales")
        slotindex_snnn_orderentry = ic.IndexByName("snnn_orderentry")
        slotindex_snnn_ordercount = ic.IndexByName("snnn_ordercount")
        slotindex_snnn_years = ic.IndexByName("snnn_years")
        slotindex_snnn_factor = ic.IndexByName("snnn_factor")
        slotindex_snnn_prodh = ic.IndexByName("snnn_prodh")
        slotindex_tab_visibility = ic.IndexByName("tab_visibility")
        slotindex_search_country = ic.IndexByName("search_country")
        slotindex_search_attributes = ic.IndexByName("search_attributes")
        slotindex_search_precondition = ic.IndexByName("search_precondition")
        ' languages is looked up apart from campaigns_language and service_statlanguage, which
        ' were fetched earlier in this method.
        slotindex_languages = ic.IndexByName("languages")
        slotindex_customer_hierarchy = ic.IndexByName("customer_hierarchy")
        slotindex_customer_hierarchy_sub = ic.IndexByName("customer_hierarchy_sub")
        ' trace_scripting gets its index like every other setting. This method never reads the
        ' slot, so its stored value has no effect while the indexes are being loaded.
        slotindex_trace_scripting = ic.IndexByName("trace_scripting")
        slotindex_userdefined = ic.IndexByName("userdefined")
        slotindex_usertext_id = ic.IndexByName("usertext_id")
        ' This is the last lookup. When it returns, each slotindex field declared in the class has
        ' been assigned once during this call, so each property now uses the index for its own
        ' slot name.
        slotindex_demo_default_kunnr = ic.IndexByName("demo_default_kunnr")
    End Sub
    ''' <summary>
    ''' This is the only property that goes through ObjectByIndex; every other property uses the
    ''' string, boolean or integer accessor. Setting it writes only this one slot. The per-user
    ''' lists further down, such as uservkorglist, stay as they were.
    ''' </summary>
    Public Property myuser As user
        Get
            ' The value comes back through ObjectByIndex and is returned as a user. It is read
            ' from the same index the setter below writes to.
            Return ic.ObjectByIndex(slotindex_myuser)
        End Get
        Set(value As user)
            ' Nothing here checks value first, so assigning Nothing passes Nothing to
            ' ObjectByIndex for this slot.
            ic.ObjectByIndex(slotindex_myuser) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the first plain text property. The setter passes the value through with no trimming,
    ''' defaulting or checking, so an empty string or Nothing reaches ic unchanged.
    ''' </summary>
    Public Property projekt As String
        Get
            ' The getter adds no fallback. Whatever StringByIndex returns for this index reaches
            ' the caller unchanged.
            Return ic.StringByIndex(slotindex_projekt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_projekt) = value
        End Set
    End Property
    ''' <summary>
    ''' rootpath and configpath are two separate slots. Nothing here derives one from the other or
    ''' checks how either one ends.
    ''' </summary>
    Public Property rootpath As String
        Get
            ' Getter and setter read the Shared field on every call. If Initialize_slotindex runs
            ' again between a write and a later read, the read may go to a different slot than the
            ' write did.
            Return ic.StringByIndex(slotindex_rootpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rootpath) = value
        End Set
    End Property
    ''' <summary>
    ''' configpath uses its own index, separate from rootpath. Worked example: setting rootpath to
    ''' one folder and configpath to another makes two StringByIndex writes at two indexes, once
    ''' Initialize_slotindex has given them different numbers.
    ''' </summary>
    Public Property configpath As String
        Get
            Return ic.StringByIndex(slotindex_configpath)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_configpath) = value
        End Set
    End Property
    ''' <summary>
    ''' This holds a single value, separate from openitembukrslist. Writing either one leaves the
    ''' other as it was.
    ''' </summary>
    Public Property bukrs_default As String
        Get
            ' Reading bukrs_default never consults openitembukrslist. The value returned is only
            ' what StringByIndex gives for this one index.
            Return ic.StringByIndex(slotindex_bukrs_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bukrs_default) = value
        End Set
    End Property
    ''' <summary>
    ''' maber_default is a plain pass-through String property. The getter returns what StringByIndex
    ''' yields for its index, and the setter hands the value to that same index.
    ''' </summary>
    Public Property maber_default As String
        Get
            Return ic.StringByIndex(slotindex_maber_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maber_default) = value
        End Set
    End Property
    ''' <summary>
    ''' vtweg_default is read and written at its own index. A value that appears in none of the
    ''' vtweg lists is accepted here, because no list is read.
    ''' </summary>
    Public Property vtweg_default As String
        Get
            Return ic.StringByIndex(slotindex_vtweg_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtweg_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This default is separate from customervkorglist, visitvkorglist and the other per-area
    ''' lists. None of those lists is filled from it here, and nothing checks that it appears in any
    ''' of them.
    ''' </summary>
    Public Property vkorg_default As String
        Get
            ' The getter reads one slot only. It does not fall back to customervkorglist or any
            ' other list when this slot is empty.
            Return ic.StringByIndex(slotindex_vkorg_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vkorg_default) = value
        End Set
    End Property
    ''' <summary>
    ''' spart_default has its own slot, like vkorg_default and vtweg_default. Setting all three is
    ''' three separate writes, with no step here that keeps them consistent.
    ''' </summary>
    Public Property spart_default As String
        Get
            ' With all three defaults set, reading vkorg_default, vtweg_default and spart_default
            ' makes three separate StringByIndex calls at three indexes.
            Return ic.StringByIndex(slotindex_spart_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spart_default) = value
        End Set
    End Property
    ''' <summary>
    ''' kkber_default and hci_default below are plain String properties, each with its own index.
    ''' The setter stores the value without trimming it or changing its case.
    ''' </summary>
    Public Property kkber_default As String
        Get
            Return ic.StringByIndex(slotindex_kkber_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kkber_default) = value
        End Set
    End Property
    Public Property hci_default As String
        Get
            Return ic.StringByIndex(slotindex_hci_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_hci_default) = value
        End Set
    End Property
    ''' <summary>
    ''' reportcond_default holds text only. Nothing in this property splits or parses the value
    ''' before storing it or after reading it.
    ''' </summary>
    Public Property reportcond_default As String
        Get
            Return ic.StringByIndex(slotindex_reportcond_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_reportcond_default) = value
        End Set
    End Property
    ''' <summary>
    ''' auartva01_default and auartva01list_default are different slots. Nothing here checks that
    ''' the default appears in the list.
    ''' </summary>
    Public Property auartva01_default As String
        Get
            ' Reading auartva01_default returns only this slot's text and never consults
            ' auartva01list_default.
            Return ic.StringByIndex(slotindex_auartva01_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva01_default) = value
        End Set
    End Property
    ''' <summary>
    ''' auartva01list_default is stored as one String. Any list structure in the text is left to
    ''' callers, because neither the getter nor the setter splits or joins it.
    ''' </summary>
    Public Property auartva01list_default As String
        Get
            Return ic.StringByIndex(slotindex_auartva01list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva01list_default) = value
        End Set
    End Property
    ''' <summary>
    ''' auartva02list_default has no single-value companion here, unlike auartva01list_default,
    ''' which sits beside auartva01_default.
    ''' </summary>
    Public Property auartva02list_default As String
        Get
            Return ic.StringByIndex(slotindex_auartva02list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva02list_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a third independent slot beside auartva01list_default. The 2 belongs to the slot
    ''' name used in the lookup.
    ''' </summary>
    Public Property auartva01list2_default As String
        Get
            ' Reading this slot never combines it with auartva01list_default. A caller that wants
            ' both lists reads the two properties separately.
            Return ic.StringByIndex(slotindex_auartva01list2_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva01list2_default) = value
        End Set
    End Property
    ''' <summary>
    ''' The auartva11, 12, 21 and 22 lists each have their own slot. Writing one never changes
    ''' another.
    ''' </summary>
    Public Property auartva11list_default As String
        Get
            ' Each of these four getters passes its own field to StringByIndex, so reading
            ' auartva11list_default never touches the 12, 21 or 22 slots.
            Return ic.StringByIndex(slotindex_auartva11list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva11list_default) = value
        End Set
    End Property
    Public Property auartva12list_default As String
        Get
            Return ic.StringByIndex(slotindex_auartva12list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva12list_default) = value
        End Set
    End Property
    Public Property auartva21list_default As String
        Get
            Return ic.StringByIndex(slotindex_auartva21list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva21list_default) = value
        End Set
    End Property
    Public Property auartva22list_default As String
        Get
            Return ic.StringByIndex(slotindex_auartva22list_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auartva22list_default) = value
        End Set
    End Property
    ''' <summary>
    ''' parvw_ve_default and parvw_zm_default are two independent slots. Both may hold the same
    ''' text, because nothing here compares them.
    ''' </summary>
    Public Property parvw_ve_default As String
        Get
            ' A caller that needs both partner-function defaults reads two properties at two
            ' indexes. There is no combined accessor for them.
            Return ic.StringByIndex(slotindex_parvw_ve_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw_ve_default) = value
        End Set
    End Property
    ''' <summary>
    ''' parvw_zm_default follows the same pass-through pattern as parvw_ve_default, at its own
    ''' index.
    ''' </summary>
    Public Property parvw_zm_default As String
        Get
            Return ic.StringByIndex(slotindex_parvw_zm_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvw_zm_default) = value
        End Set
    End Property
    ''' <summary>
    ''' relationships_default is held as a single String. This property does not look at any list or
    ''' pair structure inside the text.
    ''' </summary>
    Public Property relationships_default As String
        Get
            Return ic.StringByIndex(slotindex_relationships_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_relationships_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, not Boolean or Integer. The getter returns whatever text is stored,
    ''' and any other reading of it is up to the caller.
    ''' </summary>
    Public Property matnrzeropad_default As String
        Get
            ' Worked example: a stored "X" comes back as "X", not as True. A caller that needs a
            ' flag compares the text itself.
            Return ic.StringByIndex(slotindex_matnrzeropad_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnrzeropad_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, even though Integer slots exist, as smtp_port shows. If a caller
    ''' needs a number, it must convert the text itself. Non-numeric text, zero or a negative number
    ''' passes through this setter unchanged.
    ''' </summary>
    Public Property maxdisplay_default As String
        Get
            ' Worked example: if the slot holds "50", a caller converting with CInt gets 50. CInt
            ' on an empty string throws an InvalidCastException, so the caller has to handle that
            ' case itself.
            Return ic.StringByIndex(slotindex_maxdisplay_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maxdisplay_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is separate from maxdisplay_default. When it is empty, nothing here falls back to
    ''' maxdisplay_default.
    ''' </summary>
    Public Property maxdisplaymobile_default As String
        Get
            ' Worked example: with maxdisplay_default holding "100" and this slot holding "20",
            ' the two getters return "100" and "20", each from its own index.
            Return ic.StringByIndex(slotindex_maxdisplaymobile_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maxdisplaymobile_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the first Boolean slot. The getter returns a plain Boolean, so at this level there
    ''' is no third state meaning "not set"; an unset slot reads as whatever BooleanByIndex returns
    ''' for it.
    ''' </summary>
    Public Property userselection_visits As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_userselection_visits)
        End Get
        Set(value As Boolean)
            ' The setter takes only True or False, so every write to this slot through this
            ' property is one of those two values.
            ic.BooleanByIndex(slotindex_userselection_visits) = value
        End Set
    End Property
    ''' <summary>
    ''' userselection_allvisits and userselection_visits are independent flags. Nothing here makes
    ''' either one imply or exclude the other.
    ''' </summary>
    Public Property userselection_allvisits As Boolean
        Get
            ' Worked example: setting userselection_allvisits to True and userselection_visits to
            ' False makes two separate BooleanByIndex writes, and each read afterwards returns its
            ' own slot's value.
            Return ic.BooleanByIndex(slotindex_userselection_allvisits)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_userselection_allvisits) = value
        End Set
    End Property
    ''' <summary>
    ''' userselection_inquiries, userselection_offers and userselection_orders are three more
    ''' independent Boolean slots, each read and written at its own index.
    ''' </summary>
    Public Property userselection_inquiries As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_userselection_inquiries)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_userselection_inquiries) = value
        End Set
    End Property
    Public Property userselection_offers As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_userselection_offers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_userselection_offers) = value
        End Set
    End Property
    Public Property userselection_orders As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_userselection_orders)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_userselection_orders) = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is separate from userselection_inquiries. Both may be True at once, because
    ''' nothing here makes them exclusive.
    ''' </summary>
    Public Property pernrselection_inquiries As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_pernrselection_inquiries)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_pernrselection_inquiries) = value
        End Set
    End Property
    ''' <summary>
    ''' pernrselection_offers mirrors pernrselection_inquiries for offers. The two share no index,
    ''' so each keeps its own value.
    ''' </summary>
    Public Property pernrselection_offers As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_pernrselection_offers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_pernrselection_offers) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a single Boolean slot, separate from reportcond_default. Writing one never changes
    ''' the other.
    ''' </summary>
    Public Property reportcurrentcustomer As Boolean
        Get
            ' The getter returns BooleanByIndex's result for this slot as it is. No customer value
            ' is read or checked here.
            Return ic.BooleanByIndex(slotindex_reportcurrentcustomer)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_reportcurrentcustomer) = value
        End Set
    End Property
    ''' <summary>
    ''' This holds a single value. complaintqmartlist and notificationqmartlist are separate slots,
    ''' and nothing here checks them against it.
    ''' </summary>
    Public Property qmart_default As String
        Get
            ' The getter returns the stored single value only. It does not pick an entry from
            ' complaintqmartlist or notificationqmartlist.
            Return ic.StringByIndex(slotindex_qmart_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmart_default) = value
        End Set
    End Property
    ''' <summary>
    ''' iwart_default is a plain text slot with no list beside it in this class.
    ''' </summary>
    Public Property iwart_default As String
        Get
            Return ic.StringByIndex(slotindex_iwart_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_iwart_default) = value
        End Set
    End Property
    ''' <summary>
    ''' contact_ktaar_default and contact_ktaar_default_ext are distinct slots. Writing one leaves
    ''' the other as it was.
    ''' </summary>
    Public Property contact_ktaar_default As String
        Get
            ' Reading contact_ktaar_default never falls back to the _ext slot. Each of the two
            ' getters returns only its own slot's text.
            Return ic.StringByIndex(slotindex_contact_ktaar_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contact_ktaar_default) = value
        End Set
    End Property
    Public Property contact_ktaar_default_ext As String
        Get
            Return ic.StringByIndex(slotindex_contact_ktaar_default_ext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contact_ktaar_default_ext) = value
        End Set
    End Property
    ''' <summary>
    ''' contact_class_default and contact_klart_default are stored separately. Nothing here ties a
    ''' class to a klart.
    ''' </summary>
    Public Property contact_class_default As String
        Get
            ' contact_class_default and contact_klart_default are written by two separate setter
            ' calls. After setting one to a new value, the other keeps its old value until it is
            ' set too.
            Return ic.StringByIndex(slotindex_contact_class_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contact_class_default) = value
        End Set
    End Property
    Public Property contact_klart_default As String
        Get
            Return ic.StringByIndex(slotindex_contact_klart_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contact_klart_default) = value
        End Set
    End Property
    ''' <summary>
    ''' persons_default and persons_default_ext are distinct slots, in the same pattern as the
    ''' contact defaults above.
    ''' </summary>
    Public Property persons_default As String
        Get
            ' Like the contact defaults, the persons getters return text as stored, and
            ' persons_default is never merged with persons_default_ext.
            Return ic.StringByIndex(slotindex_persons_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_default) = value
        End Set
    End Property
    Public Property persons_default_ext As String
        Get
            Return ic.StringByIndex(slotindex_persons_default_ext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_default_ext) = value
        End Set
    End Property
    ''' <summary>
    ''' persons_class_default and persons_klart_default below are separate text slots, stored apart
    ''' from the contact class and klart slots.
    ''' </summary>
    Public Property persons_class_default As String
        Get
            Return ic.StringByIndex(slotindex_persons_class_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_class_default) = value
        End Set
    End Property
    Public Property persons_klart_default As String
        Get
            Return ic.StringByIndex(slotindex_persons_klart_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_klart_default) = value
        End Set
    End Property
    ''' <summary>
    ''' persons_partnertype_default and persons_partnergroup_default are independent slots. Neither
    ''' is checked against the other.
    ''' </summary>
    Public Property persons_partnertype_default As String
        Get
            ' The getter passes back the stored text unchanged. Partner type values are not
            ' checked against any fixed set here.
            Return ic.StringByIndex(slotindex_persons_partnertype_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_partnertype_default) = value
        End Set
    End Property
    Public Property persons_partnergroup_default As String
        Get
            Return ic.StringByIndex(slotindex_persons_partnergroup_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_persons_partnergroup_default) = value
        End Set
    End Property
    ''' <summary>
    ''' There is one object type slot per document kind: inquiry, offer, order and visit. The four
    ''' are independent, and an empty one is not filled from another.
    ''' </summary>
    Public Property archive_objtype_inquiry_default As String
        Get
            ' Worked example: if initialization gives inquiry index 20 and offer index 21, reading
            ' both properties calls StringByIndex(20) and then StringByIndex(21).
            Return ic.StringByIndex(slotindex_archive_objtype_inquiry_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_objtype_inquiry_default) = value
        End Set
    End Property
    Public Property archive_objtype_offer_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_objtype_offer_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_objtype_offer_default) = value
        End Set
    End Property
    Public Property archive_objtype_order_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_objtype_order_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_objtype_order_default) = value
        End Set
    End Property
    Public Property archive_objtype_visit_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_objtype_visit_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_objtype_visit_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, not Integer. Zero, a negative number or non-numeric text is stored
    ''' unchanged by this setter, and the same holds for the other three archive_maxcount slots.
    ''' </summary>
    Public Property archive_maxcount_inquiry_default As String
        Get
            ' Worked example: if the slot holds "25", the getter returns the text "25". A caller
            ' that needs 25 as a number must convert it, and text such as "abc" would reach that
            ' conversion unchanged.
            Return ic.StringByIndex(slotindex_archive_maxcount_inquiry_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_maxcount_inquiry_default) = value
        End Set
    End Property
    ''' <summary>
    ''' archive_maxcount_offer_default, archive_maxcount_order_default and
    ''' archive_maxcount_visit_default each use their own index. A count set for one document kind
    ''' is not copied to the others.
    ''' </summary>
    Public Property archive_maxcount_offer_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_maxcount_offer_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_maxcount_offer_default) = value
        End Set
    End Property
    Public Property archive_maxcount_order_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_maxcount_order_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_maxcount_order_default) = value
        End Set
    End Property
    Public Property archive_maxcount_visit_default As String
        Get
            Return ic.StringByIndex(slotindex_archive_maxcount_visit_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_archive_maxcount_visit_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the first per-area list. Customer, visit, inquiry, offer, order, sales, contract,
    ''' complaint, notification and user each have their own vkorg, vtweg and spart slot, so
    ''' changing one area's list never changes another's. The getter returns the raw text. No
    ''' separator or element format is applied here.
    ''' </summary>
    Public Property customervkorglist As String
        Get
            ' Reading customervkorglist calls StringByIndex once. The visit, inquiry and other
            ' vkorg lists are not read here.
            Return ic.StringByIndex(slotindex_customervkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customervkorglist) = value
        End Set
    End Property
    ''' <summary>
    ''' customervtweglist and customerspartlist complete the customer area's three lists, each at
    ''' its own index.
    ''' </summary>
    Public Property customervtweglist As String
        Get
            Return ic.StringByIndex(slotindex_customervtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customervtweglist) = value
        End Set
    End Property
    Public Property customerspartlist As String
        Get
            Return ic.StringByIndex(slotindex_customerspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customerspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' maststlanlist and eqststlanlist are separate slots with no shared default here.
    ''' </summary>
    Public Property maststlanlist As String
        Get
            ' maststlanlist is read at its own index. eqststlanlist is not consulted, even when
            ' this slot is empty.
            Return ic.StringByIndex(slotindex_maststlanlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maststlanlist) = value
        End Set
    End Property
    Public Property eqststlanlist As String
        Get
            Return ic.StringByIndex(slotindex_eqststlanlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_eqststlanlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The visit area's three lists follow the same pattern as the customer area: one String slot
    ''' each for vkorg, vtweg and spart.
    ''' </summary>
    Public Property visitvkorglist As String
        Get
            Return ic.StringByIndex(slotindex_visitvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visitvkorglist) = value
        End Set
    End Property
    Public Property visitvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_visitvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visitvtweglist) = value
        End Set
    End Property
    Public Property visitspartlist As String
        Get
            Return ic.StringByIndex(slotindex_visitspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visitspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The inquiry area has four lists, the three organisation lists plus inquiryauartlist, and
    ''' each getter reads one index.
    ''' </summary>
    Public Property inquiryvkorglist As String
        Get
            Return ic.StringByIndex(slotindex_inquiryvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiryvkorglist) = value
        End Set
    End Property
    Public Property inquiryvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_inquiryvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiryvtweglist) = value
        End Set
    End Property
    Public Property inquiryspartlist As String
        Get
            Return ic.StringByIndex(slotindex_inquiryspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiryspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' Only inquiry, offer and order have an auart list beside their vkorg, vtweg and spart lists.
    ''' Sales and contract have none.
    ''' </summary>
    Public Property inquiryauartlist As String
        Get
            ' inquiryauartlist serves inquiries only. Offers and orders use offerauartlist and
            ' orderauartlist, which have their own indexes.
            Return ic.StringByIndex(slotindex_inquiryauartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiryauartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The offer area repeats the inquiry pattern, with four lists at four separate indexes.
    ''' </summary>
    Public Property offervkorglist As String
        Get
            Return ic.StringByIndex(slotindex_offervkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offervkorglist) = value
        End Set
    End Property
    Public Property offervtweglist As String
        Get
            Return ic.StringByIndex(slotindex_offervtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offervtweglist) = value
        End Set
    End Property
    Public Property offerspartlist As String
        Get
            Return ic.StringByIndex(slotindex_offerspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offerspartlist) = value
        End Set
    End Property
    Public Property offerauartlist As String
        Get
            Return ic.StringByIndex(slotindex_offerauartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offerauartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The order area repeats the pattern, with four lists ending in orderauartlist.
    ''' </summary>
    Public Property ordervkorglist As String
        Get
            Return ic.StringByIndex(slotindex_ordervkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ordervkorglist) = value
        End Set
    End Property
    Public Property ordervtweglist As String
        Get
            Return ic.StringByIndex(slotindex_ordervtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ordervtweglist) = value
        End Set
    End Property
    Public Property orderspartlist As String
        Get
            Return ic.StringByIndex(slotindex_orderspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_orderspartlist) = value
        End Set
    End Property
    Public Property orderauartlist As String
        Get
            Return ic.StringByIndex(slotindex_orderauartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_orderauartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The sales area's three lists are read and written at their own indexes, separate from the
    ''' order lists above.
    ''' </summary>
    Public Property salesvkorglist As String
        Get
            Return ic.StringByIndex(slotindex_salesvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesvkorglist) = value
        End Set
    End Property
    Public Property salesvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_salesvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesvtweglist) = value
        End Set
    End Property
    Public Property salesspartlist As String
        Get
            Return ic.StringByIndex(slotindex_salesspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_salesspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The contract area likewise has vkorg, vtweg and spart lists at separate indexes.
    ''' </summary>
    Public Property contractvkorglist As String
        Get
            Return ic.StringByIndex(slotindex_contractvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contractvkorglist) = value
        End Set
    End Property
    Public Property contractvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_contractvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contractvtweglist) = value
        End Set
    End Property
    Public Property contractspartlist As String
        Get
            Return ic.StringByIndex(slotindex_contractspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contractspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' Complaint and notification each have three organisation lists, plus a qmart list and a
    ''' maxage slot that the other areas lack.
    ''' </summary>
    Public Property complaintvkorglist As String
        Get
            ' The complaint lists are read one slot at a time, so a caller that needs all four
            ' makes four getter calls.
            Return ic.StringByIndex(slotindex_complaintvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_complaintvkorglist) = value
        End Set
    End Property
    Public Property complaintvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_complaintvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_complaintvtweglist) = value
        End Set
    End Property
    Public Property complaintspartlist As String
        Get
            Return ic.StringByIndex(slotindex_complaintspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_complaintspartlist) = value
        End Set
    End Property
    Public Property complaintqmartlist As String
        Get
            Return ic.StringByIndex(slotindex_complaintqmartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_complaintqmartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, not Integer. The setter applies no range or format check, so empty
    ''' text, zero or non-numeric text is stored as given.
    ''' </summary>
    Public Property complaintmaxage As String
        Get
            ' Worked example: a stored "30" comes back as "30". On the caller's side, Val("30")
            ' gives 30 and Val("30 days") also gives 30, because Val stops at the first character
            ' that is not part of a number.
            Return ic.StringByIndex(slotindex_complaintmaxage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_complaintmaxage) = value
        End Set
    End Property
    ''' <summary>
    ''' The notification area mirrors the complaint area: three organisation lists, a qmart list and
    ''' a maxage slot, all with separate indexes.
    ''' </summary>
    Public Property notificationvkorglist As String
        Get
            Return ic.StringByIndex(slotindex_notificationvkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notificationvkorglist) = value
        End Set
    End Property
    Public Property notificationvtweglist As String
        Get
            Return ic.StringByIndex(slotindex_notificationvtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notificationvtweglist) = value
        End Set
    End Property
    Public Property notificationspartlist As String
        Get
            Return ic.StringByIndex(slotindex_notificationspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notificationspartlist) = value
        End Set
    End Property
    Public Property notificationqmartlist As String
        Get
            Return ic.StringByIndex(slotindex_notificationqmartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notificationqmartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is independent of complaintmaxage. Setting one does not copy its value to the
    ''' other.
    ''' </summary>
    Public Property notificationmaxage As String
        Get
            ' Worked example: with complaintmaxage holding "30" and notificationmaxage holding "",
            ' the two getters return "30" and "", each from its own index.
            Return ic.StringByIndex(slotindex_notificationmaxage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_notificationmaxage) = value
        End Set
    End Property
    ''' <summary>
    ''' These user lists are slots of this object, not of myuser. Replacing myuser leaves them
    ''' unchanged, and changing them does not touch myuser.
    ''' </summary>
    Public Property uservkorglist As String
        Get
            ' The user area's three lists are read like the other areas' lists, and the getter
            ' passes back the stored text as it is.
            Return ic.StringByIndex(slotindex_uservkorglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uservkorglist) = value
        End Set
    End Property
    Public Property uservtweglist As String
        Get
            Return ic.StringByIndex(slotindex_uservtweglist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_uservtweglist) = value
        End Set
    End Property
    Public Property userspartlist As String
        Get
            Return ic.StringByIndex(slotindex_userspartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_userspartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' campaigns and campaigns_ext are distinct slots. Writing one leaves the other as it was.
    ''' </summary>
    Public Property campaigns As String
        Get
            ' The getter returns this slot only. Text in campaigns_ext is not appended to it.
            Return ic.StringByIndex(slotindex_campaigns)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns) = value
        End Set
    End Property
    Public Property campaigns_ext As String
        Get
            Return ic.StringByIndex(slotindex_campaigns_ext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns_ext) = value
        End Set
    End Property
    ''' <summary>
    ''' campaigns_charstatus, campaigns_longtext and campaigns_textid are three more independent
    ''' text slots in the campaigns group.
    ''' </summary>
    Public Property campaigns_charstatus As String
        Get
            Return ic.StringByIndex(slotindex_campaigns_charstatus)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns_charstatus) = value
        End Set
    End Property
    Public Property campaigns_longtext As String
        Get
            Return ic.StringByIndex(slotindex_campaigns_longtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns_longtext) = value
        End Set
    End Property
    Public Property campaigns_textid As String
        Get
            Return ic.StringByIndex(slotindex_campaigns_textid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns_textid) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is separate from languages and service_statlanguage. None of the three is derived
    ''' from another here.
    ''' </summary>
    Public Property campaigns_language As String
        Get
            ' The getter returns the stored language text unchanged. No language code is validated
            ' or normalised here.
            Return ic.StringByIndex(slotindex_campaigns_language)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_campaigns_language) = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is separate from restriction_mycustomers. Neither property reads the other, so
    ''' they can disagree.
    ''' </summary>
    Public Property campaigns_mycustomers As Boolean
        Get
            ' The getter calls BooleanByIndex with this field. restriction_mycustomers is not
            ' read, so the result reflects this slot alone.
            Return ic.BooleanByIndex(slotindex_campaigns_mycustomers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_campaigns_mycustomers) = value
        End Set
    End Property
    ''' <summary>
    ''' The five leads_* slots are independent strings. Nothing here checks that leads_receiverrole
    ''' or leads_senderrole appears in leads_partnerroles.
    ''' </summary>
    Public Property leads_inquirytype As String
        Get
            ' Reading leads_inquirytype never reads any of the four other leads slots.
            Return ic.StringByIndex(slotindex_leads_inquirytype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_leads_inquirytype) = value
        End Set
    End Property
    ''' <summary>
    ''' leads_partnerroles is stored as one String, however many roles its text names.
    ''' </summary>
    Public Property leads_partnerroles As String
        Get
            Return ic.StringByIndex(slotindex_leads_partnerroles)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_leads_partnerroles) = value
        End Set
    End Property
    Public Property leads_receiverrole As String
        Get
            Return ic.StringByIndex(slotindex_leads_receiverrole)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_leads_receiverrole) = value
        End Set
    End Property
    Public Property leads_senderrole As String
        Get
            Return ic.StringByIndex(slotindex_leads_senderrole)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_leads_senderrole) = value
        End Set
    End Property
    Public Property leads_statusprofile As String
        Get
            Return ic.StringByIndex(slotindex_leads_statusprofile)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_leads_statusprofile) = value
        End Set
    End Property
    ''' <summary>
    ''' This list is separate from bukrs_default. The default is not checked against it.
    ''' </summary>
    Public Property openitembukrslist As String
        Get
            ' Reading this list never adds bukrs_default to it. The stored text is returned as it
            ' is.
            Return ic.StringByIndex(slotindex_openitembukrslist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_openitembukrslist) = value
        End Set
    End Property
    ''' <summary>
    ''' This is text like the lists above. No element format is applied here.
    ''' </summary>
    Public Property openitemumskzlist As String
        Get
            ' openitemumskzlist has no single-value default here, unlike openitembukrslist, which
            ' sits beside bukrs_default.
            Return ic.StringByIndex(slotindex_openitemumskzlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_openitemumskzlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The four sapconnect values are independent text slots. Changing any of them only writes that
    ''' slot; this object opens or tests no connection.
    ''' </summary>
    Public Property sapconnect As String
        Get
            ' The getter returns stored text only. Reading sapconnect does not read the client,
            ' user or password slots.
            Return ic.StringByIndex(slotindex_sapconnect)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapconnect) = value
        End Set
    End Property
    ''' <summary>
    ''' sapconnectclient is text. The property does not convert it to a number, so leading zeros
    ''' passed to the setter reach StringByIndex unchanged.
    ''' </summary>
    Public Property sapconnectclient As String
        Get
            Return ic.StringByIndex(slotindex_sapconnectclient)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapconnectclient) = value
        End Set
    End Property
    Public Property sapconnectuser As String
        Get
            Return ic.StringByIndex(slotindex_sapconnectuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapconnectuser) = value
        End Set
    End Property
    ''' <summary>
    ''' sapconnectpassword is passed to and from StringByIndex as plain text, and this property
    ''' changes it in neither direction.
    ''' </summary>
    Public Property sapconnectpassword As String
        Get
            Return ic.StringByIndex(slotindex_sapconnectpassword)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapconnectpassword) = value
        End Set
    End Property
    ''' <summary>
    ''' Each SMTP setter writes only its own slot. Nothing here builds or reconfigures a mail client
    ''' when a value changes.
    ''' </summary>
    Public Property smtp_host As String
        Get
            ' smtp_host is returned exactly as StringByIndex gives it. No port is split off or
            ' appended here.
            Return ic.StringByIndex(slotindex_smtp_host)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_smtp_host) = value
        End Set
    End Property
    ''' <summary>
    ''' This is one of only four Integer slots; the others are tickets_validindays and the two
    ''' ticket lengths. The setter accepts any Integer, including 0, negative numbers and values
    ''' above 65535, the largest TCP port number.
    ''' </summary>
    Public Property smtp_port As Integer
        Get
            ' Worked example: a caller holding the text "587" must convert it first, for instance
            ' with CInt("587"), which gives 587. This property itself does no parsing.
            Return ic.IntegerByIndex(slotindex_smtp_port)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_smtp_port) = value
        End Set
    End Property
    ''' <summary>
    ''' smtp_username and smtp_password are separate text slots, so setting one leaves the other
    ''' unchanged.
    ''' </summary>
    Public Property smtp_username As String
        Get
            Return ic.StringByIndex(slotindex_smtp_username)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_smtp_username) = value
        End Set
    End Property
    Public Property smtp_password As String
        Get
            Return ic.StringByIndex(slotindex_smtp_password)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_smtp_password) = value
        End Set
    End Property
    ''' <summary>
    ''' This is separate from email and service_emailaddress. Nothing here copies one into another
    ''' or checks the address format.
    ''' </summary>
    Public Property smtp_sender_email As String
        Get
            ' The getter returns this slot only. When it is empty, neither email nor
            ' service_emailaddress is read in its place.
            Return ic.StringByIndex(slotindex_smtp_sender_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_smtp_sender_email) = value
        End Set
    End Property
    ''' <summary>
    ''' smtp_sender_name is a free text slot stored beside smtp_sender_email. Nothing here joins the
    ''' name and the address.
    ''' </summary>
    Public Property smtp_sender_name As String
        Get
            Return ic.StringByIndex(slotindex_smtp_sender_name)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_smtp_sender_name) = value
        End Set
    End Property
    ''' <summary>
    ''' This Boolean is independent of smtp_port. Nothing here picks a port from it or checks that
    ''' the two fit together.
    ''' </summary>
    Public Property smtp_ssl_enabled As Boolean
        Get
            ' Worked example: smtp_ssl_enabled set to True with smtp_port set to 25 is stored as
            ' given, and the two reads return True and 25 independently.
            Return ic.BooleanByIndex(slotindex_smtp_ssl_enabled)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_smtp_ssl_enabled) = value
        End Set
    End Property
    ''' <summary>
    ''' This is plain text. The exchange_* slots below keep their values whatever this holds;
    ''' nothing here clears or ignores them when it changes.
    ''' </summary>
    Public Property calendar_sync_tool As String
        Get
            ' The getter returns the stored text. Its value is not compared with any known list of
            ' tools here.
            Return ic.StringByIndex(slotindex_calendar_sync_tool)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_calendar_sync_tool) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_url and exchange_365_service_url both exist side by side. Neither is derived from
    ''' the other.
    ''' </summary>
    Public Property exchange_url As String
        Get
            Return ic.StringByIndex(slotindex_exchange_url)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_url) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_username and exchange_password are plain text slots, separate from the smtp
    ''' credentials above.
    ''' </summary>
    Public Property exchange_username As String
        Get
            Return ic.StringByIndex(slotindex_exchange_username)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_username) = value
        End Set
    End Property
    Public Property exchange_password As String
        Get
            Return ic.StringByIndex(slotindex_exchange_password)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_password) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_impersonation, exhange_showdebuginfo and exchange_send_email are three independent
    ''' flags. None of them changes another.
    ''' </summary>
    Public Property exchange_impersonation As Boolean
        Get
            ' Reading exchange_impersonation never reads exchange_username. A True flag with an
            ' empty user name is returned as stored.
            Return ic.BooleanByIndex(slotindex_exchange_impersonation)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_exchange_impersonation) = value
        End Set
    End Property
    ''' <summary>
    ''' The property name matches the slot name exactly. Renaming the property does not change the
    ''' lookup, but editing the literal in Initialize_slotindex does.
    ''' </summary>
    Public Property exhange_showdebuginfo As Boolean
        Get
            ' Both accessors name slotindex_exhange_showdebuginfo. Renaming that field means
            ' editing these two lines as well as the assignment in Initialize_slotindex.
            Return ic.BooleanByIndex(slotindex_exhange_showdebuginfo)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_exhange_showdebuginfo) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_send_email is a Boolean at its own index, separate from the smtp settings. Setting
    ''' it changes no smtp slot.
    ''' </summary>
    Public Property exchange_send_email As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_exchange_send_email)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_exchange_send_email) = value
        End Set
    End Property
    Public Property exchange_365_service_url As String
        Get
            Return ic.StringByIndex(slotindex_exchange_365_service_url)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_365_service_url) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_client_id, exchange_tenant_id and exchange_client_secret are three separate slots.
    ''' Nothing here checks that all three are set together.
    ''' </summary>
    Public Property exchange_client_id As String
        Get
            ' Reading exchange_client_id returns only this slot. An empty tenant id or secret does
            ' not change what is returned.
            Return ic.StringByIndex(slotindex_exchange_client_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_client_id) = value
        End Set
    End Property
    Public Property exchange_tenant_id As String
        Get
            Return ic.StringByIndex(slotindex_exchange_tenant_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_tenant_id) = value
        End Set
    End Property
    ''' <summary>
    ''' exchange_client_secret is text passed through unchanged in both directions, like
    ''' exchange_password.
    ''' </summary>
    Public Property exchange_client_secret As String
        Get
            Return ic.StringByIndex(slotindex_exchange_client_secret)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_exchange_client_secret) = value
        End Set
    End Property
    ''' <summary>
    ''' viss001_default and viss001material_default are two independent slots.
    ''' </summary>
    Public Property viss001_default As String
        Get
            ' viss001_default is returned as stored, and viss001material_default is not read by
            ' this getter.
            Return ic.StringByIndex(slotindex_viss001_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_viss001_default) = value
        End Set
    End Property
    Public Property viss001material_default As String
        Get
            Return ic.StringByIndex(slotindex_viss001material_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_viss001material_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is stored as a single string. This object neither parses it nor compares it with
    ''' myuser.
    ''' </summary>
    Public Property administrators As String
        Get
            Return ic.StringByIndex(slotindex_administrators)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_administrators) = value
        End Set
    End Property
    ''' <summary>
    ''' The address block is a set of independent text slots. Nothing here combines or formats them,
    ''' and an empty field stays empty.
    ''' </summary>
    Public Property firmenname As String
        Get
            ' Reading firmenname returns only the name slot. Street, postcode and town come from
            ' their own properties.
            Return ic.StringByIndex(slotindex_firmenname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_firmenname) = value
        End Set
    End Property
    Public Property strasse As String
        Get
            Return ic.StringByIndex(slotindex_strasse)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_strasse) = value
        End Set
    End Property
    ''' <summary>
    ''' postleitzahl is a String, so a postcode with leading zeros or letters reaches StringByIndex
    ''' without conversion.
    ''' </summary>
    Public Property postleitzahl As String
        Get
            Return ic.StringByIndex(slotindex_postleitzahl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_postleitzahl) = value
        End Set
    End Property
    Public Property ort As String
        Get
            Return ic.StringByIndex(slotindex_ort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ort) = value
        End Set
    End Property
    ''' <summary>
    ''' land is text like the other address fields. It is not checked against search_country or
    ''' customersearch_country_default.
    ''' </summary>
    Public Property land As String
        Get
            Return ic.StringByIndex(slotindex_land)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_land) = value
        End Set
    End Property
    ''' <summary>
    ''' telefon1 and telefon2, and fax1 and fax2, are separate slots rather than a list. Setting one
    ''' of a pair leaves the other as it was.
    ''' </summary>
    Public Property telefon1 As String
        Get
            ' Worked example: setting telefon1 while leaving telefon2 untouched writes one slot
            ' only. Reading telefon2 afterwards returns whatever its own slot held before.
            Return ic.StringByIndex(slotindex_telefon1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telefon1) = value
        End Set
    End Property
    Public Property fax1 As String
        Get
            Return ic.StringByIndex(slotindex_fax1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax1) = value
        End Set
    End Property
    ''' <summary>
    ''' internet, ansprechpartner and sonstiges are free text slots in the address block, each with
    ''' its own index.
    ''' </summary>
    Public Property internet As String
        Get
            Return ic.StringByIndex(slotindex_internet)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_internet) = value
        End Set
    End Property
    Public Property ansprechpartner As String
        Get
            Return ic.StringByIndex(slotindex_ansprechpartner)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ansprechpartner) = value
        End Set
    End Property
    Public Property sonstiges As String
        Get
            Return ic.StringByIndex(slotindex_sonstiges)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sonstiges) = value
        End Set
    End Property
    Public Property telefon2 As String
        Get
            Return ic.StringByIndex(slotindex_telefon2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telefon2) = value
        End Set
    End Property
    ''' <summary>
    ''' mobil is a separate slot from telefon1 and telefon2, and none of the three getters falls
    ''' back to another.
    ''' </summary>
    Public Property mobil As String
        Get
            Return ic.StringByIndex(slotindex_mobil)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mobil) = value
        End Set
    End Property
    Public Property fax2 As String
        Get
            Return ic.StringByIndex(slotindex_fax2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax2) = value
        End Set
    End Property
    ''' <summary>
    ''' email is the address block's address, separate from smtp_sender_email and
    ''' service_emailaddress. This getter reads none of those.
    ''' </summary>
    Public Property email As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property
    ''' <summary>
    ''' ufilename, logo and logosrc are three slots. Writing one leaves the other two unchanged, so
    ''' any code that writes them must keep them in step.
    ''' </summary>
    Public Property ufilename As String
        Get
            ' The getter returns the stored file name only. logo and logosrc are separate reads.
            Return ic.StringByIndex(slotindex_ufilename)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ufilename) = value
        End Set
    End Property
    Public Property logo As String
        Get
            Return ic.StringByIndex(slotindex_logo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logo) = value
        End Set
    End Property
    Public Property logosrc As String
        Get
            Return ic.StringByIndex(slotindex_logosrc)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logosrc) = value
        End Set
    End Property
    ''' <summary>
    ''' ufilename2, logonbild and logonbildsrc follow the same three-slot pattern as ufilename, logo
    ''' and logosrc, with no link between the groups here.
    ''' </summary>
    Public Property ufilename2 As String
        Get
            ' ufilename2 is returned as stored. ufilename is not consulted when this slot is
            ' empty.
            Return ic.StringByIndex(slotindex_ufilename2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ufilename2) = value
        End Set
    End Property
    Public Property logonbild As String
        Get
            Return ic.StringByIndex(slotindex_logonbild)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonbild) = value
        End Set
    End Property
    Public Property logonbildsrc As String
        Get
            Return ic.StringByIndex(slotindex_logonbildsrc)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_logonbildsrc) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is separate from logonbild and logonbildsrc. Nothing here builds one from the
    ''' other.
    ''' </summary>
    Public Property path_logonscreens As String
        Get
            ' The getter returns the stored path text. No separator is added or removed at its
            ' end.
            Return ic.StringByIndex(slotindex_path_logonscreens)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_path_logonscreens) = value
        End Set
    End Property
    ''' <summary>
    ''' This is an Integer slot. Zero or a negative number is stored unchanged by this setter.
    ''' </summary>
    Public Property tickets_validindays As Integer
        Get
            ' The value stays an Integer in both directions, so no text conversion takes place,
            ' unlike the String-held counts elsewhere in this class.
            Return ic.IntegerByIndex(slotindex_tickets_validindays)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_tickets_validindays) = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is independent of tickets_validindays. Setting it does not change the stored day
    ''' count.
    ''' </summary>
    Public Property tickets_onlynewestvalid As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tickets_onlynewestvalid)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tickets_onlynewestvalid) = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here keeps minlength at or below maxlength. For example, setting minlength to 8
    ''' while maxlength is 6 stores both values as given.
    ''' </summary>
    Public Property tickets_generate_minlength As Integer
        Get
            ' Worked example: a caller holding 7.5 must convert it before setting. CInt(7.5) gives
            ' 8 and CInt(6.5) gives 6, because Visual Basic rounds halves to the even number.
            Return ic.IntegerByIndex(slotindex_tickets_generate_minlength)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_tickets_generate_minlength) = value
        End Set
    End Property
    ''' <summary>
    ''' This is an Integer slot, written independently of tickets_generate_minlength. Zero or a
    ''' negative number is accepted here.
    ''' </summary>
    Public Property tickets_generate_maxlength As Integer
        Get
            ' Reading maxlength never reads minlength. A caller that needs both makes two
            ' IntegerByIndex reads at two indexes.
            Return ic.IntegerByIndex(slotindex_tickets_generate_maxlength)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_tickets_generate_maxlength) = value
        End Set
    End Property
    ''' <summary>
    ''' tickets_generate_usedigits and tickets_generate_usecapital are separate flags. Both may be
    ''' False at once.
    ''' </summary>
    Public Property tickets_generate_usedigits As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tickets_generate_usedigits)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tickets_generate_usedigits) = value
        End Set
    End Property
    ''' <summary>
    ''' tickets_generate_usecapital is its own Boolean slot, so writing it leaves
    ''' tickets_generate_usedigits unchanged.
    ''' </summary>
    Public Property tickets_generate_usecapital As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tickets_generate_usecapital)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tickets_generate_usecapital) = value
        End Set
    End Property
    ''' <summary>
    ''' tickets_accept_addon is a Boolean slot of its own among the ticket settings.
    ''' </summary>
    Public Property tickets_accept_addon As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tickets_accept_addon)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tickets_accept_addon) = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to True writes only this slot. All other ticket slots keep their values.
    ''' </summary>
    Public Property tickets_deactivated As Boolean
        Get
            ' The getter returns only this flag and does not read any other ticket slot.
            Return ic.BooleanByIndex(slotindex_tickets_deactivated)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tickets_deactivated) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a Boolean of its own, not derived from campaigns_mycustomers.
    ''' </summary>
    Public Property restriction_mycustomers As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_restriction_mycustomers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_restriction_mycustomers) = value
        End Set
    End Property
    ''' <summary>
    ''' The three expenses_* values are independent text slots.
    ''' </summary>
    Public Property expenses_morei As String
        Get
            ' expenses_morei, expenses_schem and expenses_tabkostl are each read with one
            ' StringByIndex call at their own index.
            Return ic.StringByIndex(slotindex_expenses_morei)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_expenses_morei) = value
        End Set
    End Property
    Public Property expenses_schem As String
        Get
            Return ic.StringByIndex(slotindex_expenses_schem)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_expenses_schem) = value
        End Set
    End Property
    Public Property expenses_tabkostl As String
        Get
            Return ic.StringByIndex(slotindex_expenses_tabkostl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_expenses_tabkostl) = value
        End Set
    End Property
    ''' <summary>
    ''' service_werks and service_werkslist are separate slots. Nothing here checks that the single
    ''' plant appears in the list.
    ''' </summary>
    Public Property service_werks As String
        Get
            ' Reading service_werks returns the single stored plant. service_werkslist is not
            ' consulted when this slot is empty.
            Return ic.StringByIndex(slotindex_service_werks)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_werks) = value
        End Set
    End Property
    Public Property service_werkslist As String
        Get
            Return ic.StringByIndex(slotindex_service_werkslist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_werkslist) = value
        End Set
    End Property
    ''' <summary>
    ''' service_verwe is a plain text slot with no list beside it here.
    ''' </summary>
    Public Property service_verwe As String
        Get
            Return ic.StringByIndex(slotindex_service_verwe)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_verwe) = value
        End Set
    End Property
    ''' <summary>
    ''' service_auartlist, service_auartlist2, service_auartlistconf and service_auartlistrefurb are
    ''' four independent list slots. service_auartevent is a separate single value.
    ''' </summary>
    Public Property service_auartlist As String
        Get
            ' Reading service_auartlist never reads service_auartlist2. A caller that wants both
            ' lists combines them itself.
            Return ic.StringByIndex(slotindex_service_auartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartlist) = value
        End Set
    End Property
    Public Property service_auartlist2 As String
        Get
            Return ic.StringByIndex(slotindex_service_auartlist2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartlist2) = value
        End Set
    End Property
    ''' <summary>
    ''' service_auartevent holds one value and is stored at its own index, between the two groups of
    ''' lists.
    ''' </summary>
    Public Property service_auartevent As String
        Get
            Return ic.StringByIndex(slotindex_service_auartevent)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartevent) = value
        End Set
    End Property
    Public Property service_auartlistconf As String
        Get
            Return ic.StringByIndex(slotindex_service_auartlistconf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartlistconf) = value
        End Set
    End Property
    Public Property service_auartlistrefurb As String
        Get
            Return ic.StringByIndex(slotindex_service_auartlistrefurb)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartlistrefurb) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, not Integer. Text that is not a number is stored unchanged by this
    ''' setter.
    ''' </summary>
    Public Property service_refreshtime As String
        Get
            ' Worked example: a stored "60" is returned as "60". Val("60") gives 60, while Val("")
            ' gives 0, so an empty slot turns into zero for a caller that uses Val.
            Return ic.StringByIndex(slotindex_service_refreshtime)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_refreshtime) = value
        End Set
    End Property
    ''' <summary>
    ''' The lstar slots mix lists and single values: service_lstarlist, service_lstarlistetc and
    ''' service_lstartravellist beside service_lstartravel and service_lstarholiday. Nothing here
    ''' checks that a single value appears in a list.
    ''' </summary>
    Public Property service_lstarlist As String
        Get
            ' Each lstar getter reads one index. service_lstarlist and service_lstarlistetc are
            ' separate slots, even though one name extends the other.
            Return ic.StringByIndex(slotindex_service_lstarlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstarlist) = value
        End Set
    End Property
    Public Property service_lstarlistetc As String
        Get
            Return ic.StringByIndex(slotindex_service_lstarlistetc)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstarlistetc) = value
        End Set
    End Property
    Public Property service_lstartravel As String
        Get
            Return ic.StringByIndex(slotindex_service_lstartravel)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstartravel) = value
        End Set
    End Property
    ''' <summary>
    ''' service_bemottravel sits among the lstar slots but is read and written at its own index,
    ''' like them.
    ''' </summary>
    Public Property service_bemottravel As String
        Get
            Return ic.StringByIndex(slotindex_service_bemottravel)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bemottravel) = value
        End Set
    End Property
    Public Property service_lstarholiday As String
        Get
            Return ic.StringByIndex(slotindex_service_lstarholiday)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstarholiday) = value
        End Set
    End Property
    ''' <summary>
    ''' service_lstartravellist and the single service_lstartravel are separate slots, and reading
    ''' one does not read the other.
    ''' </summary>
    Public Property service_lstartravellist As String
        Get
            Return ic.StringByIndex(slotindex_service_lstartravellist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstartravellist) = value
        End Set
    End Property
    ''' <summary>
    ''' service_lstargroupabs and service_lstarselect are two more independent text slots.
    ''' </summary>
    Public Property service_lstargroupabs As String
        Get
            Return ic.StringByIndex(slotindex_service_lstargroupabs)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstargroupabs) = value
        End Set
    End Property
    Public Property service_lstarselect As String
        Get
            Return ic.StringByIndex(slotindex_service_lstarselect)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lstarselect) = value
        End Set
    End Property
    ''' <summary>
    ''' service_spartspareparts and service_auartspareparts are separate slots. Neither is read from
    ''' the sales-area defaults above.
    ''' </summary>
    Public Property service_spartspareparts As String
        Get
            ' Reading service_spartspareparts never reads spart_default. The returned text belongs
            ' to this slot alone.
            Return ic.StringByIndex(slotindex_service_spartspareparts)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_spartspareparts) = value
        End Set
    End Property
    Public Property service_auartspareparts As String
        Get
            Return ic.StringByIndex(slotindex_service_auartspareparts)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartspareparts) = value
        End Set
    End Property
    ''' <summary>
    ''' The plant and storage location slots are independent of service_werks. Nothing here fills
    ''' one from another.
    ''' </summary>
    Public Property service_deliveryplant As String
        Get
            ' service_deliveryplant, service_carplant, service_carlgort and service_lgortcentral
            ' are read with four separate StringByIndex calls.
            Return ic.StringByIndex(slotindex_service_deliveryplant)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_deliveryplant) = value
        End Set
    End Property
    Public Property service_carplant As String
        Get
            Return ic.StringByIndex(slotindex_service_carplant)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_carplant) = value
        End Set
    End Property
    Public Property service_carlgort As String
        Get
            Return ic.StringByIndex(slotindex_service_carlgort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_carlgort) = value
        End Set
    End Property
    Public Property service_lgortcentral As String
        Get
            Return ic.StringByIndex(slotindex_service_lgortcentral)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_lgortcentral) = value
        End Set
    End Property
    ''' <summary>
    ''' service_auartconsi and service_blartconsi are separate text slots, so setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public Property service_auartconsi As String
        Get
            Return ic.StringByIndex(slotindex_service_auartconsi)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_auartconsi) = value
        End Set
    End Property
    Public Property service_blartconsi As String
        Get
            Return ic.StringByIndex(slotindex_service_blartconsi)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_blartconsi) = value
        End Set
    End Property
    ''' <summary>
    ''' service_bwartcar, service_bwartcar1 and service_bwartcar2 are three distinct slots, and
    ''' service_bwartlist is a fourth. None of them is derived from the others.
    ''' </summary>
    Public Property service_bwartres As String
        Get
            ' service_bwartres and service_bwartord are stored at their own indexes, apart from
            ' the car variants below.
            Return ic.StringByIndex(slotindex_service_bwartres)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartres) = value
        End Set
    End Property
    Public Property service_bwartord As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartord)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartord) = value
        End Set
    End Property
    Public Property service_bwartcar As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartcar)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartcar) = value
        End Set
    End Property
    Public Property service_bwartcar1 As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartcar1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartcar1) = value
        End Set
    End Property
    Public Property service_bwartcar2 As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartcar2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartcar2) = value
        End Set
    End Property
    Public Property service_bwartlist As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartlist) = value
        End Set
    End Property
    ''' <summary>
    ''' service_bwartpdf is a separate text slot from service_bwartlist, and neither getter reads
    ''' the other.
    ''' </summary>
    Public Property service_bwartpdf As String
        Get
            Return ic.StringByIndex(slotindex_service_bwartpdf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_bwartpdf) = value
        End Set
    End Property
    ''' <summary>
    ''' service_sysstatlist and service_appstatlist are two independent lists.
    ''' </summary>
    Public Property service_sysstatlist As String
        Get
            ' The getter returns the list text as stored. No status is added or removed here.
            Return ic.StringByIndex(slotindex_service_sysstatlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_sysstatlist) = value
        End Set
    End Property
    Public Property service_appstatlist As String
        Get
            Return ic.StringByIndex(slotindex_service_appstatlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstatlist) = value
        End Set
    End Property
    ''' <summary>
    ''' The seven service_appstat_* slots are single values separate from service_appstatlist.
    ''' Nothing here checks them against the list or against each other, so two of them may hold the
    ''' same text.
    ''' </summary>
    Public Property service_appstat_new As String
        Get
            ' Worked example: setting service_appstat_new to a status that is missing from
            ' service_appstatlist stores it as given, and reading the list afterwards returns the
            ' list unchanged.
            Return ic.StringByIndex(slotindex_service_appstat_new)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_new) = value
        End Set
    End Property
    Public Property service_appstat_acc As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_acc)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_acc) = value
        End Set
    End Property
    Public Property service_appstat_wrk As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_wrk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_wrk) = value
        End Set
    End Property
    Public Property service_appstat_cls As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_cls)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_cls) = value
        End Set
    End Property
    Public Property service_appstat_rev As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_rev)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_rev) = value
        End Set
    End Property
    Public Property service_appstat_res As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_res)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_res) = value
        End Set
    End Property
    Public Property service_appstat_sto As String
        Get
            Return ic.StringByIndex(slotindex_service_appstat_sto)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_appstat_sto) = value
        End Set
    End Property
    ''' <summary>
    ''' service_statlanguage is a text slot separate from languages and campaigns_language, read
    ''' through its own index.
    ''' </summary>
    Public Property service_statlanguage As String
        Get
            Return ic.StringByIndex(slotindex_service_statlanguage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_statlanguage) = value
        End Set
    End Property
    ''' <summary>
    ''' service_emailaddress is separate from service_neworder_emailaddress, email and
    ''' smtp_sender_email.
    ''' </summary>
    Public Property service_emailaddress As String
        Get
            Return ic.StringByIndex(slotindex_service_emailaddress)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_emailaddress) = value
        End Set
    End Property
    ''' <summary>
    ''' service_statlongtext is plain text at its own index.
    ''' </summary>
    Public Property service_statlongtext As String
        Get
            Return ic.StringByIndex(slotindex_service_statlongtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_statlongtext) = value
        End Set
    End Property
    ''' <summary>
    ''' service_neworder_emailaddress is read without reference to service_emailaddress, so an empty
    ''' value is returned empty.
    ''' </summary>
    Public Property service_neworder_emailaddress As String
        Get
            Return ic.StringByIndex(slotindex_service_neworder_emailaddress)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_service_neworder_emailaddress) = value
        End Set
    End Property
    ''' <summary>
    ''' service_contacts_ag and service_contacts_we are separate flags. Both may be True.
    ''' </summary>
    Public Property service_contacts_ag As Boolean
        Get
            ' Setting both flags to True makes two separate BooleanByIndex writes. Reading
            ' service_contacts_ag never reads service_contacts_we.
            Return ic.BooleanByIndex(slotindex_service_contacts_ag)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_service_contacts_ag) = value
        End Set
    End Property
    Public Property service_contacts_we As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_service_contacts_we)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_service_contacts_we) = value
        End Set
    End Property
    ''' <summary>
    ''' Each tab has its own Boolean slot. tab_visibility, further down, is a separate String slot.
    ''' Writing it changes none of these flags, and writing these flags does not change it.
    ''' </summary>
    Public Property tab_suche As Boolean
        Get
            ' Each tab getter is a single BooleanByIndex call. Reading tab_suche does not read
            ' tab_visibility.
            Return ic.BooleanByIndex(slotindex_tab_suche)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_suche) = value
        End Set
    End Property
    Public Property tab_monitor As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_monitor)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_monitor) = value
        End Set
    End Property
    Public Property tab_calendar As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_calendar)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_calendar) = value
        End Set
    End Property
    ''' <summary>
    ''' tab_visits, tab_inquiries, tab_offers and tab_orders are four independent flags, so setting
    ''' one to False does not change the others.
    ''' </summary>
    Public Property tab_visits As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_visits)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_visits) = value
        End Set
    End Property
    Public Property tab_inquiries As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_inquiries)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_inquiries) = value
        End Set
    End Property
    Public Property tab_offers As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_offers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_offers) = value
        End Set
    End Property
    Public Property tab_orders As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_orders)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_orders) = value
        End Set
    End Property
    Public Property tab_material As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_material)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_material) = value
        End Set
    End Property
    ''' <summary>
    ''' tab_spesen and the tab flags after it follow the same one-slot pattern.
    ''' </summary>
    Public Property tab_spesen As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_spesen)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_spesen) = value
        End Set
    End Property
    Public Property tab_serviceorder As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_serviceorder)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_serviceorder) = value
        End Set
    End Property
    Public Property tab_absence As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_absence)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_absence) = value
        End Set
    End Property
    Public Property tab_matres As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_matres)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_matres) = value
        End Set
    End Property
    Public Property tab_servicelist As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_servicelist)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_servicelist) = value
        End Set
    End Property
    Public Property tab_faktura As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_faktura)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_faktura) = value
        End Set
    End Property
    Public Property tab_campaigns As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_campaigns)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_campaigns) = value
        End Set
    End Property
    ''' <summary>
    ''' tab_drucker and tab_reports are the last two tab flags, each at its own index.
    ''' </summary>
    Public Property tab_drucker As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_drucker)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_drucker) = value
        End Set
    End Property
    Public Property tab_reports As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_tab_reports)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_tab_reports) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String, not Integer. Zero or non-numeric text is stored unchanged by this
    ''' setter.
    ''' </summary>
    Public Property customersearch_selcount_default As String
        Get
            ' Worked example: a stored "200" comes back as the text "200". A caller that compares
            ' it with a number must convert it first, because the property returns a String.
            Return ic.StringByIndex(slotindex_customersearch_selcount_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customersearch_selcount_default) = value
        End Set
    End Property
    ''' <summary>
    ''' This is separate from search_country. Nothing here makes them equal.
    ''' </summary>
    Public Property customersearch_country_default As String
        Get
            ' Reading customersearch_country_default never reads search_country, and an empty
            ' value is returned empty.
            Return ic.StringByIndex(slotindex_customersearch_country_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customersearch_country_default) = value
        End Set
    End Property
    ''' <summary>
    ''' customersearch_braco_default, customersearch_lifsd_default and customersearch_loevm_default
    ''' are three independent text defaults.
    ''' </summary>
    Public Property customersearch_braco_default As String
        Get
            Return ic.StringByIndex(slotindex_customersearch_braco_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customersearch_braco_default) = value
        End Set
    End Property
    Public Property customersearch_lifsd_default As String
        Get
            Return ic.StringByIndex(slotindex_customersearch_lifsd_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customersearch_lifsd_default) = value
        End Set
    End Property
    Public Property customersearch_loevm_default As String
        Get
            Return ic.StringByIndex(slotindex_customersearch_loevm_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customersearch_loevm_default) = value
        End Set
    End Property
    ''' <summary>
    ''' materialsearch_inquiry_default is a text slot for the material search, separate from the
    ''' customer search defaults above.
    ''' </summary>
    Public Property materialsearch_inquiry_default As String
        Get
            Return ic.StringByIndex(slotindex_materialsearch_inquiry_default)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialsearch_inquiry_default) = value
        End Set
    End Property
    ''' <summary>
    ''' The layout_page_* and layout_object_* values are stored as raw text. This object neither
    ''' parses nor validates them.
    ''' </summary>
    Public Property layout_page_tiles As String
        Get
            ' Each layout getter reads one index and returns the stored text. layout_page_tiles
            ' does not read any layout_object slot.
            Return ic.StringByIndex(slotindex_layout_page_tiles)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_tiles) = value
        End Set
    End Property
    Public Property layout_page_customers As String
        Get
            Return ic.StringByIndex(slotindex_layout_page_customers)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_customers) = value
        End Set
    End Property
    Public Property layout_page_overview As String
        Get
            Return ic.StringByIndex(slotindex_layout_page_overview)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_overview) = value
        End Set
    End Property
    Public Property layout_page_product As String
        Get
            Return ic.StringByIndex(slotindex_layout_page_product)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_product) = value
        End Set
    End Property
    Public Property layout_page_account As String
        Get
            Return ic.StringByIndex(slotindex_layout_page_account)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_account) = value
        End Set
    End Property
    Public Property layout_page_pdf As String
        Get
            Return ic.StringByIndex(slotindex_layout_page_pdf)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_page_pdf) = value
        End Set
    End Property
    ''' <summary>
    ''' The layout_object getters mirror the page ones, with one StringByIndex call per property.
    ''' </summary>
    Public Property layout_object_inquiry As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_inquiry)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_inquiry) = value
        End Set
    End Property
    Public Property layout_object_offer As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_offer)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_offer) = value
        End Set
    End Property
    Public Property layout_object_order As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_order)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_order) = value
        End Set
    End Property
    Public Property layout_object_material As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_material)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_material) = value
        End Set
    End Property
    Public Property layout_object_equipment As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_equipment)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_equipment) = value
        End Set
    End Property
    ''' <summary>
    ''' The _item variants have their own slots, separate from layout_object_inquiry,
    ''' layout_object_offer and layout_object_order.
    ''' </summary>
    Public Property layout_object_inquiry_item As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_inquiry_item)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_inquiry_item) = value
        End Set
    End Property
    Public Property layout_object_offer_item As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_offer_item)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_offer_item) = value
        End Set
    End Property
    Public Property layout_object_order_item As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_order_item)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_order_item) = value
        End Set
    End Property
    Public Property layout_object_visit As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_visit)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_visit) = value
        End Set
    End Property
    Public Property layout_object_contact As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_contact)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_contact) = value
        End Set
    End Property
    ''' <summary>
    ''' This sits among the layout_object_* slots, but its slot name is layout_change_contact. The
    ''' lookup uses that exact string.
    ''' </summary>
    Public Property layout_change_contact As String
        Get
            ' The getter reads only this slot and does not consult layout_object_contact.
            Return ic.StringByIndex(slotindex_layout_change_contact)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_change_contact) = value
        End Set
    End Property
    Public Property layout_object_complaint As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_complaint)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_complaint) = value
        End Set
    End Property
    Public Property layout_object_customerinfo As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_customerinfo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_customerinfo) = value
        End Set
    End Property
    Public Property layout_object_equipmentorder As String
        Get
            Return ic.StringByIndex(slotindex_layout_object_equipmentorder)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_layout_object_equipmentorder) = value
        End Set
    End Property
    ''' <summary>
    ''' no_contact_selection is a Boolean at its own index. Setting it changes neither
    ''' layout_object_contact nor layout_change_contact.
    ''' </summary>
    Public Property no_contact_selection As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_no_contact_selection)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_no_contact_selection) = value
        End Set
    End Property
    ''' <summary>
    ''' This Boolean is independent of the layout strings. Setting it changes none of them.
    ''' </summary>
    Public Property show_layout_parts As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_show_layout_parts)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_show_layout_parts) = value
        End Set
    End Property
    ''' <summary>
    ''' snnn_sales, snnn_orderentry and snnn_ordercount are Booleans. snnn_years, snnn_factor and
    ''' snnn_prodh are text.
    ''' </summary>
    Public Property snnn_sales As Boolean
        Get
            ' Reading snnn_sales never reads snnn_years, snnn_factor or snnn_prodh, because each
            ' snnn getter uses its own index.
            Return ic.BooleanByIndex(slotindex_snnn_sales)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_snnn_sales) = value
        End Set
    End Property
    Public Property snnn_orderentry As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_snnn_orderentry)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_snnn_orderentry) = value
        End Set
    End Property
    Public Property snnn_ordercount As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_snnn_ordercount)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_snnn_ordercount) = value
        End Set
    End Property
    ''' <summary>
    ''' This is held as String. If a caller needs a number, it must convert the text itself, and
    ''' non-numeric text passes this setter unchanged. The same holds for snnn_factor.
    ''' </summary>
    Public Property snnn_years As String
        Get
            ' Worked example: a stored "3" is returned as "3". Val("3") gives 3, and Val("3,5")
            ' also gives 3, because Val stops at the comma.
            Return ic.StringByIndex(slotindex_snnn_years)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_snnn_years) = value
        End Set
    End Property
    Public Property snnn_factor As String
        Get
            Return ic.StringByIndex(slotindex_snnn_factor)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_snnn_factor) = value
        End Set
    End Property
    ''' <summary>
    ''' snnn_prodh is plain text at its own index.
    ''' </summary>
    Public Property snnn_prodh As String
        Get
            Return ic.StringByIndex(slotindex_snnn_prodh)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_snnn_prodh) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a String slot separate from the tab_* Booleans above. Neither side is kept in step
    ''' with the other here.
    ''' </summary>
    Public Property tab_visibility As String
        Get
            ' The getter returns the stored text. No tab flag is read to build it.
            Return ic.StringByIndex(slotindex_tab_visibility)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tab_visibility) = value
        End Set
    End Property
    ''' <summary>
    ''' search_country is read and written at its own index and is not filled from land.
    ''' </summary>
    Public Property search_country As String
        Get
            Return ic.StringByIndex(slotindex_search_country)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_country) = value
        End Set
    End Property
    ''' <summary>
    ''' search_attributes and search_precondition are two more independent text slots.
    ''' </summary>
    Public Property search_attributes As String
        Get
            Return ic.StringByIndex(slotindex_search_attributes)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_attributes) = value
        End Set
    End Property
    Public Property search_precondition As String
        Get
            Return ic.StringByIndex(slotindex_search_precondition)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_search_precondition) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is separate from campaigns_language and service_statlanguage.
    ''' </summary>
    Public Property languages As String
        Get
            ' The getter returns the stored text as one String, however many languages it names.
            Return ic.StringByIndex(slotindex_languages)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_languages) = value
        End Set
    End Property
    ''' <summary>
    ''' customer_hierarchy is text, while customer_hierarchy_sub is a Boolean in its own slot.
    ''' Setting one does not change the other.
    ''' </summary>
    Public Property customer_hierarchy As String
        Get
            Return ic.StringByIndex(slotindex_customer_hierarchy)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer_hierarchy) = value
        End Set
    End Property
    Public Property customer_hierarchy_sub As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_customer_hierarchy_sub)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_customer_hierarchy_sub) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a plain Boolean slot. Setting it here starts or stops nothing by itself.
    ''' </summary>
    Public Property trace_scripting As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_trace_scripting)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_trace_scripting) = value
        End Set
    End Property
    ''' <summary>
    ''' userdefined and usertext_id are plain text slots at their own indexes, read and written
    ''' without change.
    ''' </summary>
    Public Property userdefined As String
        Get
            Return ic.StringByIndex(slotindex_userdefined)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_userdefined) = value
        End Set
    End Property
    Public Property usertext_id As String
        Get
            Return ic.StringByIndex(slotindex_usertext_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_usertext_id) = value
        End Set
    End Property
    ''' <summary>
    ''' This is an independent text slot. Nothing here uses it as a fallback when another customer
    ''' value is empty.
    ''' </summary>
    Public Property demo_default_kunnr As String
        Get
            ' The getter returns the stored text, so a caller that uses it as a customer number
            ' must handle an empty result itself.
            Return ic.StringByIndex(slotindex_demo_default_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_demo_default_kunnr) = value
        End Set
    End Property
    ''' <summary>
    ''' Each call builds a new S10_Slots_cisconfig over this instance's ic. Two calls give two
    ''' distinct objects, so comparing the results with Is is always False.
    ''' </summary>
    Public Function Slot() As S10_Slots_cisconfig
        ' The argument is ic as it stands at the moment of the call. Slot itself reads none of the
        ' slotindex fields, so within this method the result does not depend on whether
        ' Initialize_slotindex has run.
        Return New S10_Slots_cisconfig(ic)
    End Function
End Class
