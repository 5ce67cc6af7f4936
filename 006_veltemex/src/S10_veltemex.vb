' Declares a long list of Integer fields on the partial class S10_veltemex. Each field is a slot
' index. The file has no methods and no initializers, so each field reads 0 until other code
' assigns it. The fields form families that share a stem and differ only by suffix: _input and
' _output pairs, _sort, _changelevel, _loaded with _pdfhtml and _pdfdiagram, five-field paging
' groups, and numbered runs such as kvgr1 to kvgr5 and classification 0 to 9. They are separate
' fields, not an array, so code that selects one from a computed number has to name each case. The
' Imports at the top, including the shared members of HttpContext, take effect for this source
' file only.
Imports System.Web.HttpContext
Imports NormeLor
Imports System.IO
Imports System.Resources
Imports System.Web.UI
Imports System.Web
Imports System.Net.Mail

Partial Public Class S10_veltemex
    Inherits Any


    ''' <summary>
    ''' Every field in this file is Friend Shared, so it holds one value per application domain, and
    ''' every session and request in that domain sees it. A value assigned while serving one user is
    ''' the value every other user reads next. Friend keeps the fields inside this assembly, and
    ''' because the class is Partial, all other parts of S10_veltemex reach them by bare name.
    ''' </summary>
    Friend Shared slotindex_xmas_logo_html As Integer
    ''' <summary>
    ''' The four xmas fields belong to one group with slotindex_xmas_logo_html above them. None of
    ''' them has an initializer, so until something assigns them, all of them read 0 and hold the
    ''' same number.
    ''' </summary>
    Friend Shared slotindex_xmas_email As Integer
    Friend Shared slotindex_xmas_name As Integer
    Friend Shared slotindex_xmas_feedback As Integer

    ''' <summary>
    ''' Every field here has the full Integer range, -2,147,483,648 to 2,147,483,647. The
    ''' declarations do not limit any field to non-negative values, so any range rule for a slot
    ''' index must be kept by the code that assigns or reads it.
    ''' </summary>
    Friend Shared slotindex_cisversion As Integer
    Friend Shared slotindex_myuser As Integer
    Friend Shared slotindex_allusers As Integer
    Friend Shared slotindex_cisconfightmldiv As Integer
    ''' <summary>
    ''' This field and slotindex_addonhtml further down carry almost the same comment, but they are
    ''' two distinct Integer fields. Assigning one leaves the other unchanged.
    ''' </summary>
    Friend Shared slotindex_addoncontrol As Integer 'HTML code for embedding an addon in the CIS page

    ''' <summary>
    ''' A field read before it is first assigned gives 0, which is also what an assignment of 0
    ''' gives. Nothing in these declarations separates an unset slot index from one deliberately set
    ''' to 0.
    ''' </summary>
    Friend Shared slotindex_sessions As Integer
    Friend Shared slotindex_ticket As Integer
    Friend Shared slotindex_ticketuser As Integer
    ''' <summary>
    ''' Fields that end in _changelevel are plain Integer slot indexes like every other field here.
    ''' The suffix does not make the field count anything by itself, and each one starts at 0 like
    ''' its neighbours.
    ''' </summary>
    Friend Shared slotindex_ticketdetails_changelevel As Integer
    Friend Shared slotindex_myclistadmin As Integer
    Friend Shared slotindex_myclist As Integer 'Profile of the user
    Friend Shared slotindex_clistdetails_changelevel As Integer
    Friend Shared slotindex_clistcustomerlist_changelevel As Integer
    Friend Shared slotindex_mycustomers_clist As Integer 'User specific CIS-Profile - tab for customer lists
    Friend Shared slotindex_myperformance_clist As Integer 'User specific CIS-Profile - tab for performance lists
    Friend Shared slotindex_clistdropdown_changelevel As Integer
    Friend Shared slotindex_clistddsamples_changelevel As Integer
    Friend Shared slotindex_serverinfo As Integer

    Friend Shared slotindex_addonhtml As Integer 'HTML code for embedding an ADDON into a CIS page
    ''' <summary>
    ''' This field pairs with slotindex_addonhtml in the html-plus-changelevel pattern that returns
    ''' further down, for example order_texts_html with order_texts_changelevel. The pairing exists
    ''' only in the names, so each field needs its own assignment.
    ''' </summary>
    Friend Shared slotindex_addonhtml_changelevel As Integer

    Friend Shared slotindex_backgroundimage_bottom As Integer

    ''' <summary>
    ''' slotindex_kunnr opens a run of customer fields. Further down, the kunnr_ tab fields and the
    ''' rebuild_ fields match by suffix for monitor, faktura, orders, basic, inquiries, offers and
    ''' artikel, while kunnr_visits and kunnr_reports have no rebuild_ partner.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_customer_address_head As Integer
    Friend Shared slotindex_customer_address_small As Integer
    Friend Shared slotindex_customer_texts_html As Integer
    Friend Shared slotindex_customertext_input As Integer
    Friend Shared slotindex_customertext_output As Integer
    ''' <summary>
    ''' slotindex_customer_partners is a different field from slotindex_customerpartners further
    ''' down. The names differ only by the underscore, so a maintainer has to check which one a
    ''' caller uses.
    ''' </summary>
    Friend Shared slotindex_customer_partners As Integer
    Friend Shared slotindex_kunnr_history As Integer
    Friend Shared slotindex_kunnr_history_info As Integer
    Friend Shared slotindex_favorites As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_equnr As Integer
    Friend Shared slotindex_visit As Integer
    Friend Shared slotindex_qmnum As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_knuma As Integer 'Rabattvereinbarung
    Friend Shared slotindex_clint As Integer 'Klasse Merkmale
    ''' <summary>
    ''' The kunnr_ tab suffixes also turn up in the _loaded and _pdfhtml fields near the end. Those
    ''' cover monitor, visits, offers, inquiries, orders, basic, artikel and faktura, but not
    ''' reports.
    ''' </summary>
    Friend Shared slotindex_kunnr_monitor As Integer
    Friend Shared slotindex_kunnr_visits As Integer
    Friend Shared slotindex_kunnr_faktura As Integer
    Friend Shared slotindex_kunnr_orders As Integer
    Friend Shared slotindex_kunnr_basic As Integer
    Friend Shared slotindex_kunnr_inquiries As Integer
    Friend Shared slotindex_kunnr_offers As Integer
    Friend Shared slotindex_kunnr_artikel As Integer
    Friend Shared slotindex_kunnr_reports As Integer
    ''' <summary>
    ''' The seven rebuild_ fields cover the same tabs as the kunnr_ run above, except visits and
    ''' reports. The compiler does not link the two runs, so adding a tab in this pattern means
    ''' adding each field it needs by hand.
    ''' </summary>
    Friend Shared slotindex_rebuild_monitor As Integer
    Friend Shared slotindex_rebuild_faktura As Integer
    Friend Shared slotindex_rebuild_orders As Integer
    Friend Shared slotindex_rebuild_basic As Integer
    Friend Shared slotindex_rebuild_inquiries As Integer
    Friend Shared slotindex_rebuild_offers As Integer
    Friend Shared slotindex_rebuild_artikel As Integer
    Friend Shared slotindex_mysapdialog As Integer
    Friend Shared slotindex_visit_update As Integer
    Friend Shared slotindex_complaint As Integer
    Friend Shared slotindex_viqmel_detail_changelevel As Integer
    Friend Shared slotindex_notification As Integer
    ''' <summary>
    ''' The report group holds an id, a list, output and options html, ten numbered option slots, a
    ''' changelevel, region fields and customer fields. The report_input_basic and
    ''' report_output_basic pair is declared apart from this group.
    ''' </summary>
    Friend Shared slotindex_report_id As Integer
    Friend Shared slotindex_reports As Integer
    Friend Shared slotindex_report_output_html As Integer
    Friend Shared slotindex_report_options_html As Integer
    ''' <summary>
    ''' There are ten numbered option fields, 0 to 9. A position held as a number, say 4, reaches
    ''' slotindex_report_option4 only through code that names that field. Position 10 has no field
    ''' at all.
    ''' </summary>
    Friend Shared slotindex_report_option0 As Integer
    Friend Shared slotindex_report_option1 As Integer
    Friend Shared slotindex_report_option2 As Integer
    Friend Shared slotindex_report_option3 As Integer
    Friend Shared slotindex_report_option4 As Integer
    Friend Shared slotindex_report_option5 As Integer
    Friend Shared slotindex_report_option6 As Integer
    Friend Shared slotindex_report_option7 As Integer
    Friend Shared slotindex_report_option8 As Integer
    Friend Shared slotindex_report_option9 As Integer
    Friend Shared slotindex_report_output_changelevel As Integer
    ''' <summary>
    ''' The region selection and its dropdown list are kept as separate fields,
    ''' report_selected_regions and report_regions_ddl. The ddl suffix here takes the place of the
    ''' dropdown_ prefix that most other lists in this file use.
    ''' </summary>
    Friend Shared slotindex_report_selected_regions As Integer
    Friend Shared slotindex_report_regions_ddl As Integer
    Friend Shared slotindex_report_current_customer As Integer
    Friend Shared slotindex_report_current_customer_default_set As Integer
    Friend Shared slotindex_report_customers As Integer 'Liste der zu berücksichtigenden Kunden mit Anzahl Besuche

    Friend Shared slotindex_labelemployee As Integer

    ''' <summary>
    ''' The sap-prefixed run from sapkna1 to sapvbap has twelve fields, and the all-prefixed run
    ''' after it has three. slotindex_sapkna1_search and slotindex_sapm_vknka are declared far
    ''' below, so a search by prefix finds more fields than this block.
    ''' </summary>
    Friend Shared slotindex_sapkna1 As Integer
    Friend Shared slotindex_sapknb1 As Integer
    Friend Shared slotindex_sapknb5 As Integer
    Friend Shared slotindex_sapknvv As Integer
    Friend Shared slotindex_sapknkk As Integer
    Friend Shared slotindex_saptvast As Integer
    Friend Shared slotindex_sapadr12 As Integer
    Friend Shared slotindex_saptbslt As Integer
    Friend Shared slotindex_sapsdsalessorders As Integer
    Friend Shared slotindex_sapvepvg As Integer
    Friend Shared slotindex_sapvbak As Integer
    Friend Shared slotindex_sapvbap As Integer
    Friend Shared slotindex_allknc1 As Integer
    Friend Shared slotindex_allbsad As Integer
    Friend Shared slotindex_allbsid As Integer

    ''' <summary>
    ''' The allvisits group pairs a plain list field with db, sort, input and output variants. The
    ''' same plain, db and sort trio appears for newinquiries, newoffers and neworders further down.
    ''' </summary>
    Friend Shared slotindex_allvisits_sort As Integer
    Friend Shared slotindex_allvisitsdb As Integer
    Friend Shared slotindex_allvisits As Integer
    Friend Shared slotindex_allvisits_input As Integer
    Friend Shared slotindex_allvisits_output As Integer
    Friend Shared slotindex_mycustomer_visits As Integer
    Friend Shared slotindex_allperiods As Integer 'Liste der verfügbaren monate zum Auswerten
    Friend Shared slotindex_alls001 As Integer
    ''' <summary>
    ''' The stem stats001 is spread across several places: stats001, stats001periods,
    ''' stats001periods_db, stats001periods_changelevel, stats001_input, stats001_output and
    ''' diagram_stats001_changelevel. All of them are independent fields.
    ''' </summary>
    Friend Shared slotindex_stats001 As Integer
    Friend Shared slotindex_stats001periods As Integer
    Friend Shared slotindex_stats001periods_db As Integer
    ''' <summary>
    ''' allviqmel and iwviqmel each come with a _sort partner, and iwviqmel also has an _input and
    ''' _output pair further down. stats002 below has only changelevel fields and no list or input
    ''' and output fields.
    ''' </summary>
    Friend Shared slotindex_allviqmel As Integer
    Friend Shared slotindex_allviqmel_sort As Integer
    Friend Shared slotindex_iwviqmel As Integer 'Gefilterte Liste mit den Beschwerden
    Friend Shared slotindex_iwviqmel_sort As Integer
    Friend Shared slotindex_stats001periods_changelevel As Integer
    Friend Shared slotindex_stats002pc_changelevel As Integer
    Friend Shared slotindex_stats002periods_changelevel As Integer

    Friend Shared slotindex_report_input_basic As Integer
    Friend Shared slotindex_report_output_basic As Integer

    Friend Shared slotindex_mylaunchpad As Integer
    Friend Shared slotindex_mytiles As Integer

    ''' <summary>
    ''' slotindex_myvisits, slotindex_myvisit and slotindex_visit are three separate fields whose
    ''' names differ only by a letter or a prefix.
    ''' </summary>
    Friend Shared slotindex_myvisits As Integer
    Friend Shared slotindex_myvisits_filter As Integer
    Friend Shared slotindex_myvisits_sort As Integer
    Friend Shared slotindex_sel_visit As Integer 'My selected Visit
    ''' <summary>
    ''' Filter values come paired with dropdown lists: X_ernam goes with dropdown_X_ernam, and
    ''' X_pernr with dropdown_X_pernr. This holds for myvisits, inquiries, newinquiries, offers and
    ''' newoffers. Orders has only the ernam pair, and visits further down has pernr, parnr, ktaar
    ''' and ernam pairs.
    ''' </summary>
    Friend Shared slotindex_myvisits_ernam As Integer
    Friend Shared slotindex_dropdown_myvisits_ernam As Integer
    Friend Shared slotindex_myvisits_pernr As Integer
    Friend Shared slotindex_dropdown_myvisits_pernr As Integer
    ''' <summary>
    ''' inquirytype, offertype and ordertype each pair with a dropdown_ field of the same stem.
    ''' Order, offer and inquiry share this layout throughout the file.
    ''' </summary>
    Friend Shared slotindex_inquirytype As Integer
    Friend Shared slotindex_dropdown_inquirytype As Integer
    Friend Shared slotindex_inquiries_ernam As Integer
    Friend Shared slotindex_dropdown_inquiries_ernam As Integer
    Friend Shared slotindex_inquiries_pernr As Integer
    Friend Shared slotindex_dropdown_inquiries_pernr As Integer
    Friend Shared slotindex_newinquiries_ernam As Integer
    Friend Shared slotindex_dropdown_newinquiries_ernam As Integer
    Friend Shared slotindex_newinquiries_pernr As Integer
    Friend Shared slotindex_dropdown_newinquiries_pernr As Integer
    ''' <summary>
    ''' Selections are kept as a vbeln field plus a number field for inquiry, offer and order.
    ''' Visits and contacts use an id field plus a number field instead, declared further down.
    ''' </summary>
    Friend Shared slotindex_selected_inquiry_vbeln As Integer
    Friend Shared slotindex_selected_inquiry_number As Integer
    Friend Shared slotindex_offertype As Integer
    Friend Shared slotindex_dropdown_offertype As Integer
    Friend Shared slotindex_offers_ernam As Integer
    Friend Shared slotindex_dropdown_offers_ernam As Integer
    Friend Shared slotindex_offers_pernr As Integer
    Friend Shared slotindex_dropdown_offers_pernr As Integer
    Friend Shared slotindex_newoffers_ernam As Integer
    Friend Shared slotindex_dropdown_newoffers_ernam As Integer
    Friend Shared slotindex_newoffers_pernr As Integer
    Friend Shared slotindex_dropdown_newoffers_pernr As Integer
    Friend Shared slotindex_selected_offer_vbeln As Integer
    Friend Shared slotindex_selected_offer_number As Integer
    Friend Shared slotindex_ordertype As Integer
    Friend Shared slotindex_dropdown_ordertype As Integer
    Friend Shared slotindex_orders_ernam As Integer
    Friend Shared slotindex_dropdown_orders_ernam As Integer
    Friend Shared slotindex_selected_order_vbeln As Integer
    Friend Shared slotindex_selected_order_number As Integer
    ''' <summary>
    ''' The region, pstlz and ort01 dropdowns have matching mycustomers_region, mycustomers_ort01
    ''' and mycustomers_pstlz fields further down. The performance region has its own pair,
    ''' dropdown_performance_region and myperformance_region.
    ''' </summary>
    Friend Shared slotindex_dropdown_region As Integer
    Friend Shared slotindex_dropdown_pstlz As Integer
    Friend Shared slotindex_dropdown_ort01 As Integer
    ''' <summary>
    ''' Seven families carry the digits 1 to 5: dropdown_kvgr, dropdown_search_kvgr, search_kvgr,
    ''' colhead_kvgr, label_kvgr, mycustomers_kvgr and all_tvvNt. They count from 1, unlike the
    ''' classification runs at the end, which count from 0. A sixth value would need a new field in
    ''' each of the seven families.
    ''' </summary>
    Friend Shared slotindex_dropdown_kvgr1 As Integer
    Friend Shared slotindex_dropdown_kvgr2 As Integer
    Friend Shared slotindex_dropdown_kvgr3 As Integer
    Friend Shared slotindex_dropdown_kvgr4 As Integer
    Friend Shared slotindex_dropdown_kvgr5 As Integer
    Friend Shared slotindex_dropdown_search_kvgr1 As Integer
    Friend Shared slotindex_dropdown_search_kvgr2 As Integer
    Friend Shared slotindex_dropdown_search_kvgr3 As Integer
    Friend Shared slotindex_dropdown_search_kvgr4 As Integer
    Friend Shared slotindex_dropdown_search_kvgr5 As Integer
    Friend Shared slotindex_search_kvgr1 As Integer
    Friend Shared slotindex_search_kvgr2 As Integer
    Friend Shared slotindex_search_kvgr3 As Integer
    Friend Shared slotindex_search_kvgr4 As Integer
    Friend Shared slotindex_search_kvgr5 As Integer
    Friend Shared slotindex_colhead_kvgr1 As Integer
    Friend Shared slotindex_colhead_kvgr2 As Integer
    Friend Shared slotindex_colhead_kvgr3 As Integer
    Friend Shared slotindex_colhead_kvgr4 As Integer
    Friend Shared slotindex_colhead_kvgr5 As Integer
    Friend Shared slotindex_label_kvgr1 As Integer
    Friend Shared slotindex_label_kvgr2 As Integer
    Friend Shared slotindex_label_kvgr3 As Integer
    Friend Shared slotindex_label_kvgr4 As Integer
    Friend Shared slotindex_label_kvgr5 As Integer
    ''' <summary>
    ''' In all_tvv1t to all_tvv5t the digit sits inside the stem rather than at the end. A text
    ''' search for kvgr3 therefore does not find all_tvv3t, even though both belong to the third
    ''' position.
    ''' </summary>
    Friend Shared slotindex_all_tvv1t As Integer
    Friend Shared slotindex_all_tvv2t As Integer
    Friend Shared slotindex_all_tvv3t As Integer
    Friend Shared slotindex_all_tvv4t As Integer
    Friend Shared slotindex_all_tvv5t As Integer
    Friend Shared slotindex_dropdown_performance_region As Integer
    Friend Shared slotindex_dropdown_producttype As Integer
    Friend Shared slotindex_all_producttypes As Integer
    Friend Shared slotindex_dropdown_clist As Integer
    Friend Shared slotindex_mycustomers_region As Integer
    Friend Shared slotindex_mycustomers_ort01 As Integer
    Friend Shared slotindex_mycustomers_pstlz As Integer
    Friend Shared slotindex_mycustomers_kvgr1 As Integer
    Friend Shared slotindex_mycustomers_kvgr2 As Integer
    Friend Shared slotindex_mycustomers_kvgr3 As Integer
    Friend Shared slotindex_mycustomers_kvgr4 As Integer
    Friend Shared slotindex_mycustomers_kvgr5 As Integer
    ''' <summary>
    ''' The neworders_auart stem has three fields: this dropdown, all_neworders_auart, and
    ''' slotindex_neworders_auart further down with its own comment. Each is assigned separately.
    ''' </summary>
    Friend Shared slotindex_dropdown_neworders_auart As Integer
    Friend Shared slotindex_all_neworders_auart As Integer
    Friend Shared slotindex_myperformance_region As Integer
    Friend Shared slotindex_myperformance_producttype As Integer
    ''' <summary>
    ''' Paging uses the same five fields, max_display, total_display, display_from, display_to and
    ''' display_step, for mycustomers, myperformance, newinquiries, newoffers and neworders. A new
    ''' list that pages the same way follows the same five-field pattern.
    ''' </summary>
    Friend Shared slotindex_mycustomers_max_display As Integer
    Friend Shared slotindex_mycustomers_total_display As Integer 'Number of Customers found in DB
    Friend Shared slotindex_mycustomers_display_from As Integer 'from which entry should be displayed
    Friend Shared slotindex_mycustomers_display_to As Integer 'until which entry should be displayed
    Friend Shared slotindex_mycustomers_display_step As Integer 'by which step should be advanced
    Friend Shared slotindex_myperformance_max_display As Integer
    Friend Shared slotindex_myperformance_total_display As Integer
    Friend Shared slotindex_myperformance_display_from As Integer
    Friend Shared slotindex_myperformance_display_to As Integer
    Friend Shared slotindex_myperformance_display_step As Integer
    ''' <summary>
    ''' The three _cust fields repeat from, to and total for myperformance. They have no max or step
    ''' of their own, so they break the five-field paging pattern above.
    ''' </summary>
    Friend Shared slotindex_myperformance_display_from_cust As Integer
    Friend Shared slotindex_myperformance_display_to_cust As Integer
    Friend Shared slotindex_myperformance_total_display_cust As Integer
    Friend Shared slotindex_newinquiries_max_display As Integer
    Friend Shared slotindex_newinquiries_total_display As Integer
    Friend Shared slotindex_newinquiries_display_from As Integer
    Friend Shared slotindex_newinquiries_display_to As Integer
    Friend Shared slotindex_newinquiries_display_step As Integer
    Friend Shared slotindex_newoffers_max_display As Integer
    Friend Shared slotindex_newoffers_total_display As Integer
    Friend Shared slotindex_newoffers_display_from As Integer
    Friend Shared slotindex_newoffers_display_to As Integer
    Friend Shared slotindex_newoffers_display_step As Integer
    Friend Shared slotindex_neworders_max_display As Integer
    Friend Shared slotindex_neworders_total_display As Integer
    Friend Shared slotindex_neworders_display_from As Integer
    Friend Shared slotindex_neworders_display_to As Integer
    Friend Shared slotindex_neworders_display_step As Integer
    ''' <summary>
    ''' Year fields exist for visits, newinquiries, newoffers, materials, orders, offers and
    ''' inquiries, and pdf_ copies exist for several of these. Neworders has neworders_days instead
    ''' of a years field.
    ''' </summary>
    Friend Shared slotindex_visits_years As Integer
    Friend Shared slotindex_visits_pernr As Integer
    Friend Shared slotindex_visits_parnr As Integer
    Friend Shared slotindex_visits_ktaar As Integer
    Friend Shared slotindex_visits_ernam As Integer
    Friend Shared slotindex_dropdown_visits_pernr As Integer
    Friend Shared slotindex_dropdown_visits_parnr As Integer
    Friend Shared slotindex_dropdown_visits_ktaar As Integer
    Friend Shared slotindex_dropdown_visits_ernam As Integer
    ''' <summary>
    ''' ktagr, ktast and ktaer each come in four forms: visits_, myvisits_, _ddl and _tab. ktaar has
    ''' visits_, dropdown_visits_ and _tab forms but no _ddl or myvisits_ form, and ttxit exists
    ''' only as _tab.
    ''' </summary>
    Friend Shared slotindex_visits_ktagr As Integer 'Activity Type
    Friend Shared slotindex_visits_ktast As Integer 'Activity status
    Friend Shared slotindex_visits_ktaer As Integer 'Application state
    Friend Shared slotindex_myvisits_ktagr As Integer
    Friend Shared slotindex_myvisits_ktast As Integer
    Friend Shared slotindex_myvisits_ktaer As Integer
    Friend Shared slotindex_visits_ktagr_ddl As Integer 'Activity Type for dropdown-list
    Friend Shared slotindex_visits_ktast_ddl As Integer 'Activity status for dropdown-list
    Friend Shared slotindex_visits_ktaer_ddl As Integer 'Application state
    Friend Shared slotindex_visits_ktaar_tab As Integer
    Friend Shared slotindex_visits_ktaer_tab As Integer
    Friend Shared slotindex_visits_ktagr_tab As Integer
    Friend Shared slotindex_visits_ktast_tab As Integer
    Friend Shared slotindex_visits_ttxit_tab As Integer
    Friend Shared slotindex_viqmel_input As Integer
    Friend Shared slotindex_viqmel_output As Integer
    Friend Shared slotindex_iwviqmel_input As Integer
    Friend Shared slotindex_iwviqmel_output As Integer

    Friend Shared slotindex_stats001_input As Integer
    Friend Shared slotindex_stats001_output As Integer

    ''' <summary>
    ''' Three input and output pairs cover performance, split into sales, complaints and visits.
    ''' Each pair is independent of the myperformance paging fields above.
    ''' </summary>
    Friend Shared slotindex_performance_sales_input As Integer
    Friend Shared slotindex_performance_sales_output As Integer
    Friend Shared slotindex_performance_complaints_input As Integer
    Friend Shared slotindex_performance_complaints_output As Integer
    Friend Shared slotindex_performance_visits_input As Integer
    Friend Shared slotindex_performance_visits_output As Integer

    ''' <summary>
    ''' The new inquiries, offers and orders families each keep the filtered list, a db field and a
    ''' sort field. Neworders adds days, minvalue and auart fields that the other two do not have.
    ''' </summary>
    Friend Shared slotindex_newinquiries As Integer 'new inquiries after table vbak has been filtered
    Friend Shared slotindex_newinquiriesdb As Integer
    Friend Shared slotindex_newinquiries_years As Integer 'years available for inquiries
    Friend Shared slotindex_newinquiries_sort As Integer 'Sorting of dataset in FldDT table
    Friend Shared slotindex_newoffers As Integer 'new offers after table vbak has been filtered
    Friend Shared slotindex_newoffersdb As Integer
    Friend Shared slotindex_newoffers_years As Integer
    Friend Shared slotindex_newoffers_sort As Integer 'Sorting of dataset in FldDT table
    Friend Shared slotindex_neworders As Integer 'new orders after table vbak has been filtered
    Friend Shared slotindex_newordersdb As Integer
    Friend Shared slotindex_neworders_days As Integer 'number of days for new orders
    Friend Shared slotindex_neworders_minvalue As Integer 'min value for new product
    Friend Shared slotindex_neworders_auart As Integer 'order types for forming new product list
    Friend Shared slotindex_neworders_sort As Integer 'Sorting of dataset in FldDT table

    Friend Shared slotindex_admlist_input As Integer
    Friend Shared slotindex_admlist_output As Integer
    Friend Shared slotindex_userlist_input As Integer
    Friend Shared slotindex_userlist_output As Integer

    ''' <summary>
    ''' Of the three customer-search dropdowns, bracos and brschs each pair with an all_ field
    ''' holding the full list. Countries has no all_ partner.
    ''' </summary>
    Friend Shared slotindex_dropdown_customersearch_countries As Integer
    Friend Shared slotindex_dropdown_customersearch_bracos As Integer
    Friend Shared slotindex_all_bracos As Integer
    Friend Shared slotindex_dropdown_customersearch_brschs As Integer
    Friend Shared slotindex_all_brschs As Integer

    ''' <summary>
    ''' Every field ending in _input has a partner ending in _output with the same stem, from
    ''' customertext down to rfc. They are separate fields, so assigning one never sets the other.
    ''' report_input_basic and report_output_basic follow the same pairing with the suffix in the
    ''' middle.
    ''' </summary>
    Friend Shared slotindex_orders_input As Integer
    Friend Shared slotindex_orders_output As Integer
    Friend Shared slotindex_orderpos_detail_input As Integer
    Friend Shared slotindex_orderpos_detail_output As Integer
    Friend Shared slotindex_orderpos_docflow_input As Integer
    Friend Shared slotindex_orderpos_docflow_output As Integer
    Friend Shared slotindex_vbaktext_input As Integer
    Friend Shared slotindex_vbaktext_output As Integer
    Friend Shared slotindex_vpersons As Integer
    ''' <summary>
    ''' The open items are spread over two list fields plus selection, sort and total. A separate
    ''' slotindex_pdf_openitems_selection exists in the pdf block, so the screen selection and the
    ''' pdf selection are kept apart.
    ''' </summary>
    Friend Shared slotindex_openitems1 As Integer
    Friend Shared slotindex_openitems2 As Integer
    Friend Shared slotindex_openitems_selection As Integer
    Friend Shared slotindex_openitems2_sort As Integer 'Sortierung der offenen Posten, default. kunnr
    Friend Shared slotindex_openitems2_total As Integer

    Friend Shared slotindex_contacts_input As Integer
    Friend Shared slotindex_contacts_output As Integer
    Friend Shared slotindex_contact_details_input As Integer
    Friend Shared slotindex_contact_details_output As Integer
    Friend Shared slotindex_attachments_input As Integer
    Friend Shared slotindex_attachments_output As Integer
    ''' <summary>
    ''' customerpartners and customerrelationships each come as a trio of input, output and a plain
    ''' field. slotindex_customer_additionalinfo_changelevel follows them and has no list field of
    ''' its own.
    ''' </summary>
    Friend Shared slotindex_customerpartners_input As Integer
    Friend Shared slotindex_customerpartners_output As Integer
    Friend Shared slotindex_customerpartners As Integer
    Friend Shared slotindex_customerrelationships_input As Integer
    Friend Shared slotindex_customerrelationships_output As Integer
    Friend Shared slotindex_customerrelationships As Integer
    Friend Shared slotindex_customer_additionalinfo_changelevel As Integer
    Friend Shared slotindex_dd04ttab As Integer
    ''' <summary>
    ''' The googlemap fields hold a map, its addresses and a changelevel, and the roundtrip fields
    ''' mirror the addresses and changelevel. googleimg and googlemapselectioninput are single
    ''' fields; the latter does not follow the _input and _output pairing.
    ''' </summary>
    Friend Shared slotindex_mycustomers_googlemap As Integer
    Friend Shared slotindex_mycustomers_googlemap_addresses As Integer
    Friend Shared slotindex_mycustomers_googlemap_changelevel As Integer
    Friend Shared slotindex_mycustomers_roundtrip_addresses As Integer
    Friend Shared slotindex_mycustomers_roundtrip_changelevel As Integer
    Friend Shared slotindex_mycustomers_googleimg As Integer
    Friend Shared slotindex_mycustomers_googlemapselectioninput As Integer
    Friend Shared slotindex_mycustomers_roundtripmode As Integer
    ''' <summary>
    ''' The round-trip start point is split into four fields: country, city, street and plz. Each
    ''' part can be assigned or read on its own.
    ''' </summary>
    Friend Shared slotindex_mycustomers_roundtrip_startcountry As Integer
    Friend Shared slotindex_mycustomers_roundtrip_startcity As Integer
    Friend Shared slotindex_mycustomers_roundtrip_startstreet As Integer
    Friend Shared slotindex_mycustomers_roundtrip_startplz As Integer
    ''' <summary>
    ''' Material search comes as slotindex_materialsearch, materialsearch2 and materialsearch3.
    ''' There is no materialsearch1, and the field without a digit stands first.
    ''' </summary>
    Friend Shared slotindex_material As Integer
    Friend Shared slotindex_materials_input As Integer
    Friend Shared slotindex_materials_output As Integer
    Friend Shared slotindex_materials As Integer
    Friend Shared slotindex_matstocks As Integer
    Friend Shared slotindex_matpositions_input As Integer
    Friend Shared slotindex_matpositions_output As Integer
    Friend Shared slotindex_matpositions As Integer
    Friend Shared slotindex_matpositions_diagram As Integer
    Friend Shared slotindex_materialsearch As Integer
    Friend Shared slotindex_materialsearch2 As Integer
    Friend Shared slotindex_materialsearch3 As Integer
    ''' <summary>
    ''' materialsearch and materialpriceconditions are the only stems with both a _changelevel and
    ''' an _updatelevel field. Elsewhere the file uses single names such as myvisitscalendar_upd or
    ''' calendar_update_count.
    ''' </summary>
    Friend Shared slotindex_materialsearch_changelevel As Integer
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    Friend Shared slotindex_materials_from_orders_displayed As Integer
    Friend Shared slotindex_materialpriceconditions_changelevel As Integer
    Friend Shared slotindex_materialpriceconditions_updatelevel As Integer
    ''' <summary>
    ''' Bill-of-material fields come as a heads and components pair, here for material and further
    ''' down for equipment. The two pairs are independent.
    ''' </summary>
    Friend Shared slotindex_material_bom_heads As Integer
    Friend Shared slotindex_material_bom_components As Integer
    ''' <summary>
    ''' The materials years, count and sort fields are mirrored by pdf_materials_years,
    ''' pdf_materials_count and pdf_materials_sort. Orders, offers and inquiries have matching pdf_
    ''' years and sort fields, and visits has only a pdf_ years field.
    ''' </summary>
    Friend Shared slotindex_materials_years As Integer
    Friend Shared slotindex_materials_count As Integer
    Friend Shared slotindex_materials_sort As Integer
    Friend Shared slotindex_orders_years As Integer
    Friend Shared slotindex_orders_sort As Integer
    Friend Shared slotindex_offers_years As Integer
    Friend Shared slotindex_offers_sort As Integer
    Friend Shared slotindex_inquiries_years As Integer
    Friend Shared slotindex_inquiries_sort As Integer
    Friend Shared slotindex_myspesenbeleg As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_htmlbasic As Integer
    Friend Shared slotindex_mycontact As Integer
    Friend Shared slotindex_myvisit As Integer
    Friend Shared slotindex_visit_details As Integer
    Friend Shared slotindex_visit_attendees As Integer
    Friend Shared slotindex_visit_attributes As Integer
    Friend Shared slotindex_visit_admin As Integer
    Friend Shared slotindex_visit_status As Integer
    Friend Shared slotindex_visit_texts As Integer
    Friend Shared slotindex_visit_change As Integer
    Friend Shared slotindex_visit_createnext As Integer
    Friend Shared slotindex_visit_print As Integer
    ''' <summary>
    ''' The visit detail view has three changelevel fields: details, visitingtimes and
    ''' visitcustomerinfo. They sit alongside the visit_ section fields declared just above.
    ''' </summary>
    Friend Shared slotindex_visit_details_changelevel As Integer
    Friend Shared slotindex_visitingtimes_changelevel As Integer
    Friend Shared slotindex_visitcustomerinfo_changelevel As Integer
    Friend Shared slotindex_selected_visit_id As Integer
    Friend Shared slotindex_selected_visit_number As Integer
    ''' <summary>
    ''' Customer details and customer performance details each pair a content field with a
    ''' changelevel field of the same stem.
    ''' </summary>
    Friend Shared slotindex_mycustomer_details As Integer
    Friend Shared slotindex_mycustomer_details_changelevel As Integer
    Friend Shared slotindex_mycustomer_performance_details As Integer
    Friend Shared slotindex_mycustomer_performance_details_changelevel As Integer
    Friend Shared slotindex_mycustomerinquiry As Integer
    Friend Shared slotindex_mycustomeroffer As Integer
    Friend Shared slotindex_mycustomerorder As Integer
    Friend Shared slotindex_mymaterialorder As Integer
    Friend Shared slotindex_mycomplete_operation As Integer
    Friend Shared slotindex_component_materialorder As Integer
    Friend Shared slotindex_component_complete_operation As Integer
    Friend Shared slotindex_sapkna1_search As Integer
    ''' <summary>
    ''' mydebitors has a _sort partner, while the singular mydebitor has a details changelevel.
    ''' slotindex_searchdebitor is declared far below.
    ''' </summary>
    Friend Shared slotindex_mydebitors As Integer
    Friend Shared slotindex_mydebitors_sort As Integer
    ''' <summary>
    ''' There is a customerselection and a customerselection2, but only one materialselection.
    ''' </summary>
    Friend Shared slotindex_customerselection As Integer
    Friend Shared slotindex_customerselection2 As Integer
    Friend Shared slotindex_materialselection As Integer
    Friend Shared slotindex_mydebitor As Integer
    Friend Shared slotindex_mydebitor_details_changelevel As Integer

    Friend Shared slotindex_sapm_vknka As Integer 'VKNKA ADRNR
    Friend Shared slotindex_contacts_html As Integer

    Friend Shared slotindex_salesareas As Integer
    Friend Shared slotindex_active_salesarea As Integer
    Friend Shared slotindex_salesareas_sort As Integer

    Friend Shared slotindex_mycompany As Integer
    Friend Shared slotindex_mysalesoffice As Integer

    Friend Shared slotindex_rfccont As Integer
    Friend Shared slotindex_rfcsales As Integer
    Friend Shared slotindex_rfcmaterial As Integer

    Friend Shared slotindex_mycustomers As Integer 'Tabellendresse der beim rebuild gespeicherten Kunden
    Friend Shared slotindex_mycustomers_all As Integer 'Tabelle aller Kunden (KNVV für den LAW-Bereich)
    Friend Shared slotindex_mycustomers_all_start As Integer 'Tabelleneinträge ab der © erzeugt wurden
    ''' <summary>
    ''' The performance fields for mycustomers split into current, all and average. Sorting for them
    ''' is kept in slotindex_mycustomers_performance_sort, apart from the general
    ''' slotindex_mycustomers_sort.
    ''' </summary>
    Friend Shared slotindex_mycustomers_performance As Integer
    Friend Shared slotindex_mycustomers_performance_all As Integer
    Friend Shared slotindex_mycustomers_performance_average As Integer


    ''' <summary>
    ''' Together with slotindex_dropdown_kunnr_calendar further down, the dropdown_kunnr_ fields
    ''' come in three forms: all, filter and calendar.
    ''' </summary>
    Friend Shared slotindex_mycustomers_temp As Integer
    Friend Shared slotindex_dropdown_kunnr_all As Integer
    Friend Shared slotindex_dropdown_kunnr_filter As Integer

    ''' <summary>
    ''' The customer hierarchy uses five fields: view, all, html, input and output.
    ''' </summary>
    Friend Shared slotindex_customerhierarchy_view As Integer
    Friend Shared slotindex_customerhierarchy_all As Integer
    Friend Shared slotindex_customerhierarchy_html As Integer 'html Baumstruktur der Kundenhierarchie
    Friend Shared slotindex_customerhierarchy_input As Integer
    Friend Shared slotindex_customerhierarchy_output As Integer
    ''' <summary>
    ''' There are two contact calendars numbered by suffix. The visits calendar has its own group of
    ''' fromdate, todate, view, upd, newcount, input, output and changelevel, and three shared
    ''' calendar_ fields follow it.
    ''' </summary>
    Friend Shared slotindex_mycontactscalendar As Integer
    Friend Shared slotindex_mycontactscalendar2 As Integer
    Friend Shared slotindex_dropdown_kunnr_calendar As Integer
    Friend Shared slotindex_search_calendar As Integer
    Friend Shared slotindex_myvisitscalendar As Integer
    Friend Shared slotindex_myvisitscalendar_changelevel As Integer
    Friend Shared slotindex_myvisitscalendar_fromdate As Integer
    Friend Shared slotindex_myvisitscalendar_todate As Integer
    Friend Shared slotindex_myvisitscalendar_view As Integer
    Friend Shared slotindex_myvisitscalendar_upd As Integer
    Friend Shared slotindex_myvisitscalendar_newcount As Integer
    Friend Shared slotindex_myvisitscalendar_input As Integer
    Friend Shared slotindex_myvisitscalendar_output As Integer
    Friend Shared slotindex_calendar_update_count As Integer
    Friend Shared slotindex_calendar_actionparameter As Integer
    Friend Shared slotindex_calendar_pickdate As Integer
    Friend Shared slotindex_mycustomers_input As Integer
    Friend Shared slotindex_mycustomers_output As Integer
    Friend Shared slotindex_mycustomers_sort As Integer
    Friend Shared slotindex_mycustomers_performance_sort As Integer
    Friend Shared slotindex_mycustomers_filter As Integer
    Friend Shared slotindex_mycustomers_read As Integer
    Friend Shared slotindex_mycustomers_all_read As Integer 'Merken ab welchem Index wieder eine neue datensammlung beginnt (aus mycustomers_performance_all)
    Friend Shared slotindex_mycustomers_rebuild As Integer 'merken, dass nur intern noch nicht offiziell, damit anonymous update im backend wiederaufgenommen werden kann
    Friend Shared slotindex_diagram_customersperformance_changelevel As Integer 'changelevel für DIV mit diagram

    Friend Shared slotindex_contacts As Integer 'Eine Liste mit den zuletzt bearbeiteten Kontakten
    Friend Shared slotindex_newcontact As Integer
    Friend Shared slotindex_contact_note As Integer
    Friend Shared slotindex_contacts_sort As Integer
    ''' <summary>
    ''' Attachments follow a three-field pattern: a list, a my-prefixed singular, and a
    ''' _changelevel, for material, equipment, visit, complaint, notification, contract, agreement,
    ''' inquiry, offer, order and campaign. Customer has only the list and singular fields and no
    ''' changelevel.
    ''' </summary>
    Friend Shared slotindex_customerattachments As Integer
    Friend Shared slotindex_mycustomerattachment As Integer
    Friend Shared slotindex_materialattachments As Integer
    Friend Shared slotindex_mymaterialattachment As Integer
    Friend Shared slotindex_materialattachments_changelevel As Integer
    Friend Shared slotindex_equipmentattachments As Integer
    Friend Shared slotindex_myequipmentattachment As Integer
    Friend Shared slotindex_equipmentattachments_changelevel As Integer
    Friend Shared slotindex_visitattachments As Integer
    Friend Shared slotindex_myvisitattachment As Integer
    Friend Shared slotindex_visitattachments_changelevel As Integer
    Friend Shared slotindex_complaintattachments As Integer
    Friend Shared slotindex_mycomplaintattachment As Integer
    Friend Shared slotindex_complaintattachments_changelevel As Integer
    ''' <summary>
    ''' Activities use a list, a my-prefixed singular and two changelevels, one for the list and one
    ''' for the detail view.
    ''' </summary>
    Friend Shared slotindex_allactivities As Integer
    Friend Shared slotindex_myactivity As Integer
    Friend Shared slotindex_allactivities_changelevel As Integer
    Friend Shared slotindex_activity_detail_changelevel As Integer
    ''' <summary>
    ''' Campaign fields use two stems, campaigns and allcampaigns, and each mixes singular and
    ''' plural forms such as allcampaign_detail_changelevel. The diagram fields further down are
    ''' spelled compaignstotal and compaigntotal, so a search for campaign does not reach them.
    ''' </summary>
    Friend Shared slotindex_campaigns As Integer
    Friend Shared slotindex_campaigns_sort As Integer
    Friend Shared slotindex_mycampaign As Integer
    Friend Shared slotindex_campaigns_changelevel As Integer
    Friend Shared slotindex_campaign_detail_changelevel As Integer
    Friend Shared slotindex_campaign2_detail_changelevel As Integer
    Friend Shared slotindex_campaign_total_changelevel As Integer
    Friend Shared slotindex_campaign_total_customers_changelevel As Integer
    Friend Shared slotindex_campaign_longtext_changelevel As Integer
    Friend Shared slotindex_campaigncustomerinfo_changelevel As Integer
    Friend Shared slotindex_campaigncustomerlist_sort As Integer
    Friend Shared slotindex_allcampaigns As Integer
    Friend Shared slotindex_allcampaigns_sort As Integer
    Friend Shared slotindex_allcampaigns_changelevel As Integer
    Friend Shared slotindex_allcampaign_detail_changelevel As Integer
    Friend Shared slotindex_allcampaign_longtext_changelevel As Integer
    Friend Shared slotindex_allcampaigns_interval As Integer
    Friend Shared slotindex_allcampaigns_search As Integer
    Friend Shared slotindex_notificationattachments As Integer
    Friend Shared slotindex_mynotificationattachment As Integer
    Friend Shared slotindex_notificationattachments_changelevel As Integer
    Friend Shared slotindex_contractattachments As Integer
    Friend Shared slotindex_mycontractattachment As Integer
    Friend Shared slotindex_contractattachments_changelevel As Integer
    Friend Shared slotindex_agreementattachments As Integer
    Friend Shared slotindex_myagreementattachment As Integer
    Friend Shared slotindex_agreementattachments_changelevel As Integer
    Friend Shared slotindex_inquiryattachments As Integer
    Friend Shared slotindex_myinquiryattachment As Integer
    Friend Shared slotindex_inquiryattachments_changelevel As Integer
    Friend Shared slotindex_offerattachments As Integer
    Friend Shared slotindex_myofferattachment As Integer
    Friend Shared slotindex_offerattachments_changelevel As Integer
    Friend Shared slotindex_orderattachments As Integer
    Friend Shared slotindex_myorderattachment As Integer
    Friend Shared slotindex_orderattachments_changelevel As Integer
    Friend Shared slotindex_campaignattachments As Integer
    Friend Shared slotindex_mycampaignattachment As Integer
    Friend Shared slotindex_campaignattachments_changelevel As Integer
    Friend Shared slotindex_attachment As Integer
    Friend Shared slotindex_contact_detail_visits As Integer
    Friend Shared slotindex_contact_detail_texts As Integer
    Friend Shared slotindex_contact_details_changelevel As Integer
    Friend Shared slotindex_contact_all_texts As Integer
    Friend Shared slotindex_contact_all_texts_changelevel As Integer
    Friend Shared slotindex_selected_contact_id As Integer
    Friend Shared slotindex_selected_contact_number As Integer
    Friend Shared slotindex_premv_tab As Integer

    ''' <summary>
    ''' Orders, offers and inquiries each pair an all-prefixed list with a plain list.
    ''' slotindex_sales and the leads input, output and list fields sit beside them.
    ''' </summary>
    Friend Shared slotindex_sales As Integer
    Friend Shared slotindex_allorders As Integer
    Friend Shared slotindex_orders As Integer
    Friend Shared slotindex_alloffers As Integer
    Friend Shared slotindex_offers As Integer
    Friend Shared slotindex_allinquiries As Integer
    Friend Shared slotindex_inquiries As Integer
    Friend Shared slotindex_leads_input As Integer
    Friend Shared slotindex_leads_output As Integer
    Friend Shared slotindex_leads As Integer
    ''' <summary>
    ''' Detail, conditions and partner fields exist for order, offer and inquiry. Position-level
    ''' fields, position_detail and orderpos_conditions, exist only for orders.
    ''' </summary>
    Friend Shared slotindex_position_detail As Integer
    Friend Shared slotindex_order_detail As Integer
    Friend Shared slotindex_order_conditions As Integer
    Friend Shared slotindex_order_partner As Integer
    Friend Shared slotindex_orderpos_conditions As Integer
    Friend Shared slotindex_offer_detail As Integer
    Friend Shared slotindex_offer_conditions As Integer
    Friend Shared slotindex_offer_partner As Integer
    Friend Shared slotindex_inquiry_detail As Integer
    Friend Shared slotindex_inquiry_conditions As Integer
    Friend Shared slotindex_inquiry_partner As Integer
    ''' <summary>
    ''' Texts and document flow each use an html field plus a changelevel for order, offer and
    ''' inquiry, which makes twelve fields in this run.
    ''' </summary>
    Friend Shared slotindex_order_texts_html As Integer
    Friend Shared slotindex_order_texts_changelevel As Integer
    Friend Shared slotindex_offer_texts_html As Integer
    Friend Shared slotindex_offer_texts_changelevel As Integer
    Friend Shared slotindex_inquiry_texts_html As Integer
    Friend Shared slotindex_inquiry_texts_changelevel As Integer
    Friend Shared slotindex_order_docflow_html As Integer
    Friend Shared slotindex_order_docflow_changelevel As Integer
    Friend Shared slotindex_offer_docflow_html As Integer
    Friend Shared slotindex_offer_docflow_changelevel As Integer
    Friend Shared slotindex_inquiry_docflow_html As Integer
    Friend Shared slotindex_inquiry_docflow_changelevel As Integer
    ''' <summary>
    ''' The four archive changelevels are declared before the four archive fields. Declaration order
    ''' does not matter here, because no field has an initializer.
    ''' </summary>
    Friend Shared slotindex_orderarchive_changelevel As Integer
    Friend Shared slotindex_offerarchive_changelevel As Integer
    Friend Shared slotindex_inquiryarchive_changelevel As Integer
    Friend Shared slotindex_visitarchive_changelevel As Integer
    Friend Shared slotindex_orderarchive As Integer
    Friend Shared slotindex_offerarchive As Integer
    Friend Shared slotindex_inquiryarchive As Integer
    Friend Shared slotindex_visitarchive As Integer
    ''' <summary>
    ''' Contracts add contractorders_html and contractorders_changelevel on top of the list, input,
    ''' output, detail and sort fields. The agreements group that follows has no such html pair.
    ''' </summary>
    Friend Shared slotindex_contracts As Integer 'Rahmenverträge
    Friend Shared slotindex_contracts_input As Integer
    Friend Shared slotindex_contracts_output As Integer
    Friend Shared slotindex_contract_detail As Integer
    Friend Shared slotindex_contractorders_html As Integer
    Friend Shared slotindex_contractorders_changelevel As Integer
    Friend Shared slotindex_contracts_sort As Integer

    Friend Shared slotindex_agreements As Integer 'Rahmenverträge
    Friend Shared slotindex_agreements_input As Integer
    Friend Shared slotindex_agreements_output As Integer
    Friend Shared slotindex_agreement_detail As Integer
    Friend Shared slotindex_agreement_changelevel As Integer
    Friend Shared slotindex_agreements_sort As Integer
    ''' <summary>
    ''' Equipment has list, sort, input, output, detail and three changelevels, plus the measurings,
    ''' measuringpoints and bom fields. slotindex_equnr at the top is a separate field.
    ''' </summary>
    Friend Shared slotindex_equipments As Integer
    Friend Shared slotindex_equipments_sort As Integer
    Friend Shared slotindex_equipments_input As Integer
    Friend Shared slotindex_equipments_output As Integer
    Friend Shared slotindex_equipment_detail As Integer
    Friend Shared slotindex_equipment_changelevel As Integer
    Friend Shared slotindex_equipmenthistory_changelevel As Integer
    Friend Shared slotindex_equipmentmeasurings_changelevel As Integer
    Friend Shared slotindex_equipmentmeasurings As Integer
    Friend Shared slotindex_equipmentmeasurings_all As Integer
    Friend Shared slotindex_equipmentmeasuringpoints As Integer
    Friend Shared slotindex_equipment_bom_heads As Integer
    Friend Shared slotindex_equipment_bom_components As Integer


    ''' <summary>
    ''' Consignments use the list, input, output, changelevel and sort pattern with no detail field.
    ''' </summary>
    Friend Shared slotindex_consignments As Integer
    Friend Shared slotindex_consignments_input As Integer
    Friend Shared slotindex_consignments_output As Integer
    Friend Shared slotindex_consignment_changelevel As Integer
    Friend Shared slotindex_consignments_sort As Integer


    'Service Orders
    Friend Shared slotindex_myservice As Integer
    ''' <summary>
    ''' The service-order fields mix singular and plural stems: myoperation, myserviceoperation and
    ''' myserviceoperations. Each has its own field, and two changelevels follow them.
    ''' </summary>
    Friend Shared slotindex_myoperation As Integer
    Friend Shared slotindex_myserviceorder As Integer
    Friend Shared slotindex_myserviceoperation As Integer
    Friend Shared slotindex_myserviceoperations As Integer
    Friend Shared slotindex_serviceorder_changelevel As Integer
    Friend Shared slotindex_serviceoperation_changelevel As Integer

    Friend Shared slotindex_location_button As Integer
    Friend Shared slotindex_pdflink As Integer 'Url of last created PDF-file(no tickle-file, but the pdf itself
    Friend Shared slotindex_pdfembedded As Integer 'Url to an embedded PDF file (no tickle)
    Friend Shared slotindex_orders_head As Integer 'HTML table with head text for orders-pdf
    Friend Shared slotindex_html2pdfcode As Integer 'HTML code for uploading and converting actual page to PDF
    Friend Shared slotindex_pdfs_download_html As Integer ' HTML code for displaying a table with links to all PDFs found
    Friend Shared slotindex_pdfdocuments_sort As Integer ' PDFDocumente sortieren
    Friend Shared slotindex_pdfsearchtitle As Integer 'Titel des pdf-Dokumentes welches man sucht - wird automatisch vervollständigt
    Friend Shared slotindex_pdfjobid As Integer 'ID des aktuellsten PDF-Jobs welches die nächste Abfrage abruft
    Friend Shared slotindex_pdfdocuments_all As Integer 'Liste zwischengespeicher von PDF-dokumenten
    Friend Shared slotindex_pdfdocuments As Integer 'Html-Code für ausgewählte PDF-dokumente
    ''' <summary>
    ''' pdf_embedded_html and pdf_embedded_changelevel are separate from slotindex_pdfembedded
    ''' above. The names differ only by underscores.
    ''' </summary>
    Friend Shared slotindex_pdf_embedded_html As Integer
    Friend Shared slotindex_pdf_embedded_changelevel As Integer
    Friend Shared slotindex_printoffer As Integer
    ''' <summary>
    ''' Each pdf section pairs a _loaded field with a _pdfhtml field. Monitor and faktura have two
    ''' diagram fields each, and visits, offers, inquiries, orders and artikel have one each. Basic
    ''' has none, and contacts_texts_pdfhtml has no _loaded partner.
    ''' </summary>
    Friend Shared slotindex_monitor_loaded As Integer 'monitordaten wurden geladen
    Friend Shared slotindex_monitor_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_monitor_pdfdiagram1 As Integer 'html-code for pdf
    Friend Shared slotindex_monitor_pdfdiagram2 As Integer 'html-code for pdf
    Friend Shared slotindex_visits_loaded As Integer 'besuchsdaten wurden geladen
    Friend Shared slotindex_contacts_texts_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_visits_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_visits_pdfdiagram As Integer 'html-code for pdf contacts diagram
    Friend Shared slotindex_offers_loaded As Integer 'angebote wurden geladen
    Friend Shared slotindex_offers_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_offers_pdfdiagram As Integer 'html-code for pdf
    Friend Shared slotindex_inquiries_loaded As Integer 'anfragen wurden geladen
    Friend Shared slotindex_inquiries_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_inquiries_pdfdiagram As Integer 'html-code for pdf
    Friend Shared slotindex_orders_loaded As Integer 'orders wurden geladen
    Friend Shared slotindex_orders_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_orders_pdfdiagram As Integer 'html-code for pdf
    Friend Shared slotindex_basic_loaded As Integer 'basicdaten wurden geladen
    Friend Shared slotindex_basic_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_artikel_loaded As Integer 'artikeldaten wurden geladen
    Friend Shared slotindex_artikel_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_artikel_pdfdiagram As Integer 'html-code for pdf
    Friend Shared slotindex_faktura_loaded As Integer 'fakturadaten wurden geladen
    Friend Shared slotindex_faktura_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_faktura_pdfdiagram1 As Integer 'html-code for pdf
    Friend Shared slotindex_faktura_pdfdiagram2 As Integer 'html-code for pdf
    ''' <summary>
    ''' The four pdf head variants are pdfhead, pdfheadsmall, pdfhead_vkbur and pdfheadsmall_vkbur,
    ''' and each has a _loaded and a _pdfhtml field. The small variants declare _pdfhtml first,
    ''' which has no effect because fields without initializers can be declared in any order.
    ''' </summary>
    Friend Shared slotindex_pdfhead_loaded As Integer 'html-code for pdf
    Friend Shared slotindex_pdfhead_pdfhtml As Integer 'html-code for pdf
    Friend Shared slotindex_pdfheadsmall_pdfhtml As Integer 'html-code for pdf small addresses head for page
    Friend Shared slotindex_pdfheadsmall_loaded As Integer 'html-code for pdf small addresses head for page
    Friend Shared slotindex_pdfhead_vkbur_loaded As Integer
    Friend Shared slotindex_pdfhead_vkbur_pdfhtml As Integer
    Friend Shared slotindex_pdfheadsmall_vkbur_pdfhtml As Integer
    Friend Shared slotindex_pdfheadsmall_vkbur_loaded As Integer
    ''' <summary>
    ''' Apart from diagram_html, every field in this run is a changelevel for one diagram.
    ''' </summary>
    Friend Shared slotindex_diagram_html As Integer
    Friend Shared slotindex_diagram_balanceyears_changelevel As Integer
    Friend Shared slotindex_diagram_balanceperiods_changelevel As Integer
    Friend Shared slotindex_diagram_visitstimetable_changelevel As Integer
    Friend Shared slotindex_diagram_overdueitems_changelevel As Integer
    Friend Shared slotindex_diagram_orderstimetable_changelevel As Integer
    Friend Shared slotindex_diagram_inquiriestimetable_changelevel As Integer
    Friend Shared slotindex_diagram_offerstimetable_changelevel As Integer
    Friend Shared slotindex_diagram_materialssales_changelevel As Integer
    Friend Shared slotindex_diagram_customerstimetable_changelevel As Integer
    Friend Shared slotindex_diagram_stats001_changelevel As Integer
    Friend Shared slotindex_diagram_newoffers_changelevel As Integer
    Friend Shared slotindex_diagram_newinquiries_changelevel As Integer
    Friend Shared slotindex_diagram_neworders_changelevel As Integer
    Friend Shared slotindex_diagram_compaignstotal_changelevel As Integer
    Friend Shared slotindex_diagram_compaigntotal_changelevel As Integer
    ''' <summary>
    ''' There are ten pdf_select_ fields, from suche to contacts_withtexts, plus pdf_select_alle
    ''' further down. suche and contacts_withtexts have no matching _loaded field above.
    ''' </summary>
    Friend Shared slotindex_pdf_select_suche As Integer
    Friend Shared slotindex_pdf_select_monitor As Integer
    Friend Shared slotindex_pdf_select_visits As Integer
    Friend Shared slotindex_pdf_select_inquiries As Integer
    Friend Shared slotindex_pdf_select_offers As Integer
    Friend Shared slotindex_pdf_select_orders As Integer
    Friend Shared slotindex_pdf_select_basic As Integer
    Friend Shared slotindex_pdf_select_artikel As Integer
    Friend Shared slotindex_pdf_select_faktura As Integer
    Friend Shared slotindex_pdf_select_contacts_withtexts As Integer
    Friend Shared slotindex_pdf_orders_years As Integer
    Friend Shared slotindex_pdf_visits_years As Integer
    Friend Shared slotindex_pdf_orders_sort As Integer
    Friend Shared slotindex_pdf_offers_years As Integer
    Friend Shared slotindex_pdf_inquiries_years As Integer
    Friend Shared slotindex_pdf_offers_sort As Integer
    Friend Shared slotindex_pdf_inquiries_sort As Integer
    Friend Shared slotindex_pdf_materials_years As Integer
    Friend Shared slotindex_pdf_materials_count As Integer
    Friend Shared slotindex_pdf_materials_sort As Integer
    Friend Shared slotindex_pdf_openitems_selection As Integer
    ''' <summary>
    ''' pdf_use_vkbur matches the _vkbur pdf head fields by name. pdf_with_diagrams, pdf_select_alle
    ''' and pdf_send_email are single fields with no partners.
    ''' </summary>
    Friend Shared slotindex_pdf_with_diagrams As Integer
    Friend Shared slotindex_pdf_select_alle As Integer
    Friend Shared slotindex_pdf_use_vkbur As Integer
    Friend Shared slotindex_pdf_send_email As Integer
    Friend Shared slotindex_offerpdf As Integer



    ''' <summary>
    ''' The tcode and rfc fields follow the _input and _output pairing. rfc also has a text pair
    ''' whose suffix comes after input and output, as rfc_input_text and rfc_output_text.
    ''' </summary>
    Friend Shared slotindex_tcode_input As Integer
    Friend Shared slotindex_tcode_output As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_rfc_input_text As Integer
    Friend Shared slotindex_rfc_output_text As Integer

    ''' <summary>
    ''' Button and addon fields are numbered runs of different lengths: customeraddon runs 1 to 5,
    ''' customerinfobuttons 1 to 3, most others 1 to 2, and several have only 1. A caller asking for
    ''' a number past the end of a run has no field to use.
    ''' </summary>
    Friend Shared slotindex_customerdetailbuttons1 As Integer
    Friend Shared slotindex_customerdetailaddon1 As Integer
    Friend Shared slotindex_customerinfobuttons1 As Integer
    Friend Shared slotindex_customerinfobuttons2 As Integer
    Friend Shared slotindex_customerinfobuttons3 As Integer
    Friend Shared slotindex_customeraddon1 As Integer
    Friend Shared slotindex_customeraddon2 As Integer
    Friend Shared slotindex_customeraddon3 As Integer
    Friend Shared slotindex_customeraddon4 As Integer
    Friend Shared slotindex_customeraddon5 As Integer
    ''' <summary>
    ''' slotindex_tabchangecount sits among the numbered button and addon fields but has no digit
    ''' and belongs to none of those runs.
    ''' </summary>
    Friend Shared slotindex_tabchangecount As Integer
    Friend Shared slotindex_mycustomersbuttons1 As Integer
    Friend Shared slotindex_mycustomersbuttons2 As Integer
    Friend Shared slotindex_contactbuttons1 As Integer
    Friend Shared slotindex_contactbuttons2 As Integer
    Friend Shared slotindex_contactaddon1 As Integer
    Friend Shared slotindex_contactaddon2 As Integer
    Friend Shared slotindex_customervisitprintaddon1 As Integer
    Friend Shared slotindex_customervisitprintaddon2 As Integer
    Friend Shared slotindex_materialsinfoaddon1 As Integer
    Friend Shared slotindex_materialsinfoaddon2 As Integer
    Friend Shared slotindex_materialsinfobuttons1 As Integer
    Friend Shared slotindex_materialsinfobuttons2 As Integer
    Friend Shared slotindex_complaintbuttons1 As Integer
    Friend Shared slotindex_complaintaddon1 As Integer
    Friend Shared slotindex_notificationbuttons1 As Integer
    Friend Shared slotindex_notificationaddon1 As Integer
    Friend Shared slotindex_visitaddon1 As Integer
    Friend Shared slotindex_visitaddon2 As Integer
    Friend Shared slotindex_visitbuttons1 As Integer
    Friend Shared slotindex_accountaddon1 As Integer
    Friend Shared slotindex_accountaddon2 As Integer
    Friend Shared slotindex_accountbuttons1 As Integer
    Friend Shared slotindex_accountbuttons2 As Integer
    Friend Shared slotindex_administrationbuttons1 As Integer

    Friend Shared slotindex_searchdebitor As Integer

    Friend Shared slotindex_myhtml As Integer 'Not controlled  HTML output buffer slot used for experimental queries


    ''' <summary>
    ''' There are three runs of ten fields each, numbered 0 to 9. Choosing the set for position 7
    ''' means naming slotindex_classification_value_7, slotindex_dropdown_classification_7 and
    ''' slotindex_classification_atinn_7. None of the three runs has a position 10.
    ''' </summary>
    Friend Shared slotindex_classification_value_0 As Integer
    Friend Shared slotindex_classification_value_1 As Integer
    Friend Shared slotindex_classification_value_2 As Integer
    Friend Shared slotindex_classification_value_3 As Integer
    Friend Shared slotindex_classification_value_4 As Integer
    Friend Shared slotindex_classification_value_5 As Integer
    Friend Shared slotindex_classification_value_6 As Integer
    Friend Shared slotindex_classification_value_7 As Integer
    Friend Shared slotindex_classification_value_8 As Integer
    Friend Shared slotindex_classification_value_9 As Integer


    ''' <summary>
    ''' The dropdown run puts dropdown_ before classification_, while the value and atinn runs put
    ''' classification_ first. The three runs therefore do not share one prefix.
    ''' </summary>
    Friend Shared slotindex_dropdown_classification_0 As Integer
    Friend Shared slotindex_dropdown_classification_1 As Integer
    Friend Shared slotindex_dropdown_classification_2 As Integer
    Friend Shared slotindex_dropdown_classification_3 As Integer
    Friend Shared slotindex_dropdown_classification_4 As Integer
    Friend Shared slotindex_dropdown_classification_5 As Integer
    Friend Shared slotindex_dropdown_classification_6 As Integer
    Friend Shared slotindex_dropdown_classification_7 As Integer
    Friend Shared slotindex_dropdown_classification_8 As Integer
    Friend Shared slotindex_dropdown_classification_9 As Integer

    ''' <summary>
    ''' The atinn run ends the class. Like every other field here, each of its ten members starts at
    ''' 0 until assigned.
    ''' </summary>
    Friend Shared slotindex_classification_atinn_0 As Integer
    Friend Shared slotindex_classification_atinn_1 As Integer
    Friend Shared slotindex_classification_atinn_2 As Integer
    Friend Shared slotindex_classification_atinn_3 As Integer
    Friend Shared slotindex_classification_atinn_4 As Integer
    Friend Shared slotindex_classification_atinn_5 As Integer
    Friend Shared slotindex_classification_atinn_6 As Integer
    Friend Shared slotindex_classification_atinn_7 As Integer
    Friend Shared slotindex_classification_atinn_8 As Integer
    Friend Shared slotindex_classification_atinn_9 As Integer



End Class
