' Exposes a long list of typed properties on the S10_veltemex partial class, none of which keeps
' its value in a field of its own: every getter and setter calls ic with a slotindex_ constant
' named after the property. String, Integer and Boolean properties go through StringByIndex,
' IntegerByIndex and BooleanByIndex. Object-typed properties such as myuser, ticket or sapkna1 use
' ObjectByIndex. Folder properties are read-only and use FolderByIndex. Both accessors of a
' property pass the same constant, so a setter writes to the same slot its getter reads, and no
' call order between properties is required.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web
Imports NormeLor

Imports NormeLor.HttpComponents

Imports System.Data.SqlClient

Imports s10cisaddon
Imports System.Net.Mail
Imports SAPFEWSELib
Imports System.Management

Imports NormeLor.TextComponents
Imports System.Web.Script.Serialization
Imports s10cpp_intmessages
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Text.Json
Imports s10cpp_connections
Imports System.Net.Mime

Partial Public Class S10_veltemex
    Inherits Any


    ''' <summary>
    ''' Any new property in this pattern must pass one and the same slotindex_ constant in both
    ''' accessors and must use the accessor that matches its type. A copy-paste slip would have the
    ''' setter write one slot while the getter reads another, and the compiler would not catch it.
    ''' </summary>
    Public Property xmas_logo_html As String
        Get
            Return ic.StringByIndex(slotindex_xmas_logo_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_xmas_logo_html) = value
        End Set
    End Property

    ''' <summary>
    ''' xmas_email, xmas_name and xmas_feedback are three independent string slots. Writing one
    ''' leaves the other two unchanged, because each accessor passes only its own constant.
    ''' </summary>
    Public Property xmas_email As String
        Get
            Return ic.StringByIndex(slotindex_xmas_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_xmas_email) = value
        End Set
    End Property

    Public Property xmas_name As String
        Get
            Return ic.StringByIndex(slotindex_xmas_name)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_xmas_name) = value
        End Set
    End Property

    Public Property xmas_feedback As String
        Get
            Return ic.StringByIndex(slotindex_xmas_feedback)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_xmas_feedback) = value
        End Set
    End Property

    ''' <summary>
    ''' No validation or trimming happens in these accessors. Whatever string the setter receives,
    ''' including Nothing or an empty string, is handed to StringByIndex unchanged.
    ''' </summary>
    Public Property cisversion As String
        Get
            Return ic.StringByIndex(slotindex_cisversion)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_cisversion) = value
        End Set
    End Property

    ''' <summary>
    ''' The setter only accepts a user. If ObjectByIndex gives back a wider type than user, Option
    ''' Strict Off turns this Return into an implicit run-time conversion. A slot that holds another
    ''' type would then fail with InvalidCastException when read, not when written.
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
    ''' Folder properties have no setter, so the slot cannot be reassigned through this property.
    ''' Callers only receive what FolderByIndex returns and must work through that instance.
    ''' </summary>
    Public ReadOnly Property allusers As Folder
        Get
            Return ic.FolderByIndex(slotindex_allusers)
        End Get
    End Property

    ''' <summary>
    ''' Strings named for HTML, such as this one, addonhtml, customer_texts_html and
    ''' report_output_html, are stored as plain strings. These accessors do no encoding or escaping
    ''' of their own.
    ''' </summary>
    Public Property cisconfightmldiv As String
        Get
            Return ic.StringByIndex(slotindex_cisconfightmldiv)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_cisconfightmldiv) = value
        End Set
    End Property

    Public Property addoncontrol As String
        Get
            Return ic.StringByIndex(slotindex_addoncontrol)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addoncontrol) = value
        End Set
    End Property

    ''' <summary>
    ''' sessions follows the same read-only folder rule as allusers and uses its own slot constant.
    ''' </summary>
    Public ReadOnly Property sessions As Folder
        Get
            Return ic.FolderByIndex(slotindex_sessions)
        End Get
    End Property

    ''' <summary>
    ''' The property and its type are both named ticket. Inside the class the bare name in an
    ''' expression refers to this property, while As clauses still resolve to the type.
    ''' </summary>
    Public Property ticket As ticket
        Get
            Return ic.ObjectByIndex(slotindex_ticket)
        End Get
        Set(value As ticket)
            ic.ObjectByIndex(slotindex_ticket) = value
        End Set
    End Property

    ''' <summary>
    ''' ticketuser is a cisuser kept in its own slot, apart from myuser, whose type is user. Setting
    ''' one never changes the other.
    ''' </summary>
    Public Property ticketuser As cisuser
        Get
            Return ic.ObjectByIndex(slotindex_ticketuser)
        End Get
        Set(value As cisuser)
            ic.ObjectByIndex(slotindex_ticketuser) = value
        End Set
    End Property

    ''' <summary>
    ''' The _changelevel properties are bare Integer slots, and the accessors neither increment nor
    ''' compare them. Raising a level from 4 to 5 takes a get, an addition in the caller and a set,
    ''' with nothing in this code tying those three steps together.
    ''' </summary>
    Public Property ticketdetails_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_ticketdetails_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_ticketdetails_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' myclistadmin and myclist hold separate objects in separate slots. Assigning a new clist does
    ''' not touch myclistadmin, so any link between them is kept by callers.
    ''' </summary>
    Public Property myclistadmin As clistadmin
        Get
            Return ic.ObjectByIndex(slotindex_myclistadmin)
        End Get
        Set(value As clistadmin)
            ic.ObjectByIndex(slotindex_myclistadmin) = value
        End Set
    End Property

    Public Property myclist As clist
        Get
            Return ic.ObjectByIndex(slotindex_myclist)
        End Get
        Set(value As clist)
            ic.ObjectByIndex(slotindex_myclist) = value
        End Set
    End Property

    ''' <summary>
    ''' clistdetails_changelevel, clistcustomerlist_changelevel, clistdropdown_changelevel and
    ''' clistddsamples_changelevel are four distinct counters. Changing one leaves the other three
    ''' as they were.
    ''' </summary>
    Public Property clistdetails_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistdetails_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistdetails_changelevel) = value
        End Set
    End Property

    Public Property clistcustomerlist_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistcustomerlist_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistcustomerlist_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Despite clist in their names, mycustomers_clist and myperformance_clist are String slots
    ''' read through StringByIndex. They are not clist objects like myclist.
    ''' </summary>
    Public Property mycustomers_clist As String
        Get
            Return ic.StringByIndex(slotindex_mycustomers_clist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mycustomers_clist) = value
        End Set
    End Property

    Public Property myperformance_clist As String
        Get
            Return ic.StringByIndex(slotindex_myperformance_clist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myperformance_clist) = value
        End Set
    End Property

    Public Property clistdropdown_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistdropdown_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistdropdown_changelevel) = value
        End Set
    End Property

    Public Property clistddsamples_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistddsamples_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistddsamples_changelevel) = value
        End Set
    End Property

    Public Property serverinfo As String
        Get
            Return ic.StringByIndex(slotindex_serverinfo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_serverinfo) = value
        End Set
    End Property

    ''' <summary>
    ''' addonhtml and addonhtml_changelevel live in separate slots. Setting the HTML does not move
    ''' the level, so a caller that depends on the level must write both.
    ''' </summary>
    Public Property addonhtml As String
        Get
            Return ic.StringByIndex(slotindex_addonhtml)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_addonhtml) = value
        End Set
    End Property

    Public Property addonhtml_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_addonhtml_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_addonhtml_changelevel) = value
        End Set
    End Property

    Public Property backgroundimage_bottom As String
        Get
            Return ic.StringByIndex(slotindex_backgroundimage_bottom)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_backgroundimage_bottom) = value
        End Set
    End Property

    ''' <summary>
    ''' kunnr is one String slot. The kunnr_history and kunnr_* properties below each have their own
    ''' constant and are not derived from it here. After kunnr changes, they keep their previous
    ''' text until written separately.
    ''' </summary>
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    ''' <summary>
    ''' customer_address_head and customer_address_small are stored independently. Neither accessor
    ''' builds one from the other.
    ''' </summary>
    Public Property customer_address_head As String
        Get
            Return ic.StringByIndex(slotindex_customer_address_head)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer_address_head) = value
        End Set
    End Property

    Public Property customer_address_small As String
        Get
            Return ic.StringByIndex(slotindex_customer_address_small)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer_address_small) = value
        End Set
    End Property

    Public Property customer_texts_html As String
        Get
            Return ic.StringByIndex(slotindex_customer_texts_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer_texts_html) = value
        End Set
    End Property

    ''' <summary>
    ''' customertext_input and customertext_output are fetched with two different slot constants.
    ''' Code that needs both must read each property.
    ''' </summary>
    Public ReadOnly Property customertext_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_customertext_input)
        End Get
    End Property

    Public ReadOnly Property customertext_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_customertext_output)
        End Get
    End Property

    ''' <summary>
    ''' customer_partners is read-only like the other Folder properties. Its contents can only be
    ''' changed through the returned instance.
    ''' </summary>
    Public ReadOnly Property customer_partners As Folder
        Get
            Return ic.FolderByIndex(slotindex_customer_partners)
        End Get
    End Property

    ''' <summary>
    ''' kunnr_history_info is a separate slot from kunnr_history. Updating the history text leaves
    ''' the info text untouched.
    ''' </summary>
    Public Property kunnr_history As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_history)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_history) = value
        End Set
    End Property

    Public Property kunnr_history_info As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_history_info)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_history_info) = value
        End Set
    End Property

    Public ReadOnly Property favorites As Folder
        Get
            Return ic.FolderByIndex(slotindex_favorites)
        End Get
    End Property

    ''' <summary>
    ''' matnr, equnr, qmnum, vbeln, knuma and clint are Strings, so leading zeros or blanks are kept
    ''' exactly as given. No numeric conversion happens in these accessors.
    ''' </summary>
    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property

    Public Property equnr As String
        Get
            Return ic.StringByIndex(slotindex_equnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_equnr) = value
        End Set
    End Property

    ''' <summary>
    ''' visit is a String slot. The selected customervisit object lives separately in sel_visit, and
    ''' visit_update is a third slot of type Integer.
    ''' </summary>
    Public Property visit As String
        Get
            Return ic.StringByIndex(slotindex_visit)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_visit) = value
        End Set
    End Property

    Public Property qmnum As String
        Get
            Return ic.StringByIndex(slotindex_qmnum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_qmnum) = value
        End Set
    End Property

    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property

    Public Property knuma As String
        Get
            Return ic.StringByIndex(slotindex_knuma)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_knuma) = value
        End Set
    End Property

    Public Property clint As String
        Get
            Return ic.StringByIndex(slotindex_clint)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clint) = value
        End Set
    End Property

    ''' <summary>
    ''' kunnr_monitor through kunnr_reports are nine independent String slots. Only seven of them
    ''' have a rebuild_ flag of matching name; kunnr_visits and kunnr_reports have none.
    ''' </summary>
    Public Property kunnr_monitor As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_monitor)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_monitor) = value
        End Set
    End Property

    Public Property kunnr_visits As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_visits)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_visits) = value
        End Set
    End Property

    Public Property kunnr_faktura As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_faktura)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_faktura) = value
        End Set
    End Property

    Public Property kunnr_orders As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_orders)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_orders) = value
        End Set
    End Property

    Public Property kunnr_basic As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_basic)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_basic) = value
        End Set
    End Property

    Public Property kunnr_inquiries As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_inquiries)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_inquiries) = value
        End Set
    End Property

    Public Property kunnr_offers As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_offers)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_offers) = value
        End Set
    End Property

    Public Property kunnr_artikel As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_artikel)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_artikel) = value
        End Set
    End Property

    Public Property kunnr_reports As String
        Get
            Return ic.StringByIndex(slotindex_kunnr_reports)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr_reports) = value
        End Set
    End Property

    ''' <summary>
    ''' The rebuild_ flags are plain Boolean slots that pair with kunnr_* strings by name only.
    ''' Setting or clearing a flag never changes the matching string here, and reading a flag clears
    ''' nothing.
    ''' </summary>
    Public Property rebuild_monitor As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_monitor)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_monitor) = value
        End Set
    End Property

    Public Property rebuild_faktura As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_faktura)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_faktura) = value
        End Set
    End Property

    Public Property rebuild_orders As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_orders)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_orders) = value
        End Set
    End Property

    Public Property rebuild_basic As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_basic)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_basic) = value
        End Set
    End Property

    Public Property rebuild_inquiries As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_inquiries)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_inquiries) = value
        End Set
    End Property

    Public Property rebuild_offers As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_offers)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_offers) = value
        End Set
    End Property

    Public Property rebuild_artikel As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_rebuild_artikel)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_rebuild_artikel) = value
        End Set
    End Property

    ''' <summary>
    ''' mysapdialog is an object slot typed sapdialog, subject to the same run-time conversion in
    ''' the getter as the other object properties.
    ''' </summary>
    Public Property mysapdialog As sapdialog
        Get
            Return ic.ObjectByIndex(slotindex_mysapdialog)
        End Get
        Set(value As sapdialog)
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property

    ''' <summary>
    ''' visit_update is an Integer slot kept separately from the String visit and from sel_visit.
    ''' </summary>
    Public Property visit_update As Integer
        Get
            Return ic.IntegerByIndex(slotindex_visit_update)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_visit_update) = value
        End Set
    End Property

    ''' <summary>
    ''' complaint and notification share the type viqmel but use different slot constants. Two
    ''' objects of that type can be held at once, and assigning one never replaces the other.
    ''' </summary>
    Public Property complaint As viqmel
        Get
            Return ic.ObjectByIndex(slotindex_complaint)
        End Get
        Set(value As viqmel)
            ic.ObjectByIndex(slotindex_complaint) = value
        End Set
    End Property

    ''' <summary>
    ''' viqmel_detail_changelevel is one counter, not one per viqmel property. Nothing here says
    ''' whether it refers to complaint or to notification.
    ''' </summary>
    Public Property viqmel_detail_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_viqmel_detail_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_viqmel_detail_changelevel) = value
        End Set
    End Property

    Public Property notification As viqmel
        Get
            Return ic.ObjectByIndex(slotindex_notification)
        End Get
        Set(value As viqmel)
            ic.ObjectByIndex(slotindex_notification) = value
        End Set
    End Property

    ''' <summary>
    ''' report_id is a String slot. Nothing in these accessors checks it against the reports folder,
    ''' so any string can be stored.
    ''' </summary>
    Public Property report_id As String
        Get
            Return ic.StringByIndex(slotindex_report_id)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_id) = value
        End Set
    End Property

    Public ReadOnly Property reports As Folder
        Get
            Return ic.FolderByIndex(slotindex_reports)
        End Get
    End Property

    ''' <summary>
    ''' report_output_html and report_options_html are separate slots. Writing new output leaves the
    ''' options HTML as it was, and the reverse holds too.
    ''' </summary>
    Public Property report_output_html As String
        Get
            Return ic.StringByIndex(slotindex_report_output_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_output_html) = value
        End Set
    End Property

    Public Property report_options_html As String
        Get
            Return ic.StringByIndex(slotindex_report_options_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_options_html) = value
        End Set
    End Property

    ''' <summary>
    ''' Ten option slots, report_option0 to report_option9, each have their own constant, with no
    ''' indexed accessor. Code that walks the options must name each property, and an eleventh
    ''' option needs a new property and constant.
    ''' </summary>
    Public Property report_option0 As String
        Get
            Return ic.StringByIndex(slotindex_report_option0)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option0) = value
        End Set
    End Property

    Public Property report_option1 As String
        Get
            Return ic.StringByIndex(slotindex_report_option1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option1) = value
        End Set
    End Property

    Public Property report_option2 As String
        Get
            Return ic.StringByIndex(slotindex_report_option2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option2) = value
        End Set
    End Property

    Public Property report_option3 As String
        Get
            Return ic.StringByIndex(slotindex_report_option3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option3) = value
        End Set
    End Property

    Public Property report_option4 As String
        Get
            Return ic.StringByIndex(slotindex_report_option4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option4) = value
        End Set
    End Property

    Public Property report_option5 As String
        Get
            Return ic.StringByIndex(slotindex_report_option5)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option5) = value
        End Set
    End Property

    Public Property report_option6 As String
        Get
            Return ic.StringByIndex(slotindex_report_option6)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option6) = value
        End Set
    End Property

    Public Property report_option7 As String
        Get
            Return ic.StringByIndex(slotindex_report_option7)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option7) = value
        End Set
    End Property

    Public Property report_option8 As String
        Get
            Return ic.StringByIndex(slotindex_report_option8)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option8) = value
        End Set
    End Property

    Public Property report_option9 As String
        Get
            Return ic.StringByIndex(slotindex_report_option9)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_option9) = value
        End Set
    End Property

    ''' <summary>
    ''' report_output_changelevel is not touched when report_output_html is set. Callers that rely
    ''' on it must change it themselves.
    ''' </summary>
    Public Property report_output_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_report_output_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_report_output_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' report_selected_regions and report_regions_ddl are two independent strings. Storing one does
    ''' not rebuild or filter the other.
    ''' </summary>
    Public Property report_selected_regions As String
        Get
            Return ic.StringByIndex(slotindex_report_selected_regions)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_selected_regions) = value
        End Set
    End Property

    Public Property report_regions_ddl As String
        Get
            Return ic.StringByIndex(slotindex_report_regions_ddl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_report_regions_ddl) = value
        End Set
    End Property

    ''' <summary>
    ''' report_current_customer and report_current_customer_default_set are independent Boolean
    ''' slots. Setting the first does not set the second, so any link between them is kept by
    ''' callers.
    ''' </summary>
    Public Property report_current_customer As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_report_current_customer)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_report_current_customer) = value
        End Set
    End Property

    Public Property report_current_customer_default_set As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_report_current_customer_default_set)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_report_current_customer_default_set) = value
        End Set
    End Property

    ''' <summary>
    ''' report_customers is a read-only folder with its own slot, separate from allusers and the
    ''' other folders.
    ''' </summary>
    Public ReadOnly Property report_customers As Folder
        Get
            Return ic.FolderByIndex(slotindex_report_customers)
        End Get
    End Property

    Public Property labelemployee As String
        Get
            Return ic.StringByIndex(slotindex_labelemployee)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_labelemployee) = value
        End Set
    End Property

    ''' <summary>
    ''' sapkna1 through saptbslt are eight object slots, each typed with its own class. The setters
    ''' accept only that class, and each getter converts its result to the declared type.
    ''' </summary>
    Public Property sapkna1 As kna1
        Get
            Return ic.ObjectByIndex(slotindex_sapkna1)
        End Get
        Set(value As kna1)
            ic.ObjectByIndex(slotindex_sapkna1) = value
        End Set
    End Property

    Public Property sapknb1 As knb1
        Get
            Return ic.ObjectByIndex(slotindex_sapknb1)
        End Get
        Set(value As knb1)
            ic.ObjectByIndex(slotindex_sapknb1) = value
        End Set
    End Property

    Public Property sapknb5 As knb5
        Get
            Return ic.ObjectByIndex(slotindex_sapknb5)
        End Get
        Set(value As knb5)
            ic.ObjectByIndex(slotindex_sapknb5) = value
        End Set
    End Property

    Public Property sapknvv As knvv
        Get
            Return ic.ObjectByIndex(slotindex_sapknvv)
        End Get
        Set(value As knvv)
            ic.ObjectByIndex(slotindex_sapknvv) = value
        End Set
    End Property

    Public Property sapknkk As knkk
        Get
            Return ic.ObjectByIndex(slotindex_sapknkk)
        End Get
        Set(value As knkk)
            ic.ObjectByIndex(slotindex_sapknkk) = value
        End Set
    End Property

    Public Property saptvast As tvast
        Get
            Return ic.ObjectByIndex(slotindex_saptvast)
        End Get
        Set(value As tvast)
            ic.ObjectByIndex(slotindex_saptvast) = value
        End Set
    End Property

    Public Property sapadr12 As adr12
        Get
            Return ic.ObjectByIndex(slotindex_sapadr12)
        End Get
        Set(value As adr12)
            ic.ObjectByIndex(slotindex_sapadr12) = value
        End Set
    End Property

    Public Property saptbslt As tbslt
        Get
            Return ic.ObjectByIndex(slotindex_saptbslt)
        End Get
        Set(value As tbslt)
            ic.ObjectByIndex(slotindex_saptbslt) = value
        End Set
    End Property

    ''' <summary>
    ''' These folders, from sapsdsalessorders to allbsid, are read-only. Their slot constants follow
    ''' the property names exactly, including the spelling of sapsdsalessorders, which must match
    ''' its constant.
    ''' </summary>
    Public ReadOnly Property sapsdsalessorders As Folder
        Get
            Return ic.FolderByIndex(slotindex_sapsdsalessorders)
        End Get
    End Property

    Public ReadOnly Property sapvepvg As Folder
        Get
            Return ic.FolderByIndex(slotindex_sapvepvg)
        End Get
    End Property

    Public ReadOnly Property sapvbak As Folder
        Get
            Return ic.FolderByIndex(slotindex_sapvbak)
        End Get
    End Property

    Public ReadOnly Property sapvbap As Folder
        Get
            Return ic.FolderByIndex(slotindex_sapvbap)
        End Get
    End Property

    Public ReadOnly Property allknc1 As Folder
        Get
            Return ic.FolderByIndex(slotindex_allknc1)
        End Get
    End Property

    Public ReadOnly Property allbsad As Folder
        Get
            Return ic.FolderByIndex(slotindex_allbsad)
        End Get
    End Property

    Public ReadOnly Property allbsid As Folder
        Get
            Return ic.FolderByIndex(slotindex_allbsid)
        End Get
    End Property

    ''' <summary>
    ''' allvisits_sort is only a String slot. The accessor sorts nothing, so a new value has an
    ''' effect only where other code reads it and applies it to a folder.
    ''' </summary>
    Public Property allvisits_sort As String
        Get
            Return ic.StringByIndex(slotindex_allvisits_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_allvisits_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' allvisitsdb and allvisits are fetched through different constants, as are allvisits_input
    ''' and allvisits_output. Each of the four is a separate property read.
    ''' </summary>
    Public ReadOnly Property allvisitsdb As Folder
        Get
            Return ic.FolderByIndex(slotindex_allvisitsdb)
        End Get
    End Property

    Public ReadOnly Property allvisits As Folder
        Get
            Return ic.FolderByIndex(slotindex_allvisits)
        End Get
    End Property

    Public ReadOnly Property allvisits_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_allvisits_input)
        End Get
    End Property

    Public ReadOnly Property allvisits_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_allvisits_output)
        End Get
    End Property

    ''' <summary>
    ''' mycustomer_visits is another read-only folder with its own constant, distinct from allvisits
    ''' and myvisits.
    ''' </summary>
    Public ReadOnly Property mycustomer_visits As Folder
        Get
            Return ic.FolderByIndex(slotindex_mycustomer_visits)
        End Get
    End Property

    ''' <summary>
    ''' allperiods, alls001, stats001, stats001periods and stats001periods_db are five read-only
    ''' folders, each fetched by its own slot constant.
    ''' </summary>
    Public ReadOnly Property allperiods As Folder
        Get
            Return ic.FolderByIndex(slotindex_allperiods)
        End Get
    End Property

    Public ReadOnly Property alls001 As Folder
        Get
            Return ic.FolderByIndex(slotindex_alls001)
        End Get
    End Property

    Public ReadOnly Property stats001 As Folder
        Get
            Return ic.FolderByIndex(slotindex_stats001)
        End Get
    End Property

    Public ReadOnly Property stats001periods As Folder
        Get
            Return ic.FolderByIndex(slotindex_stats001periods)
        End Get
    End Property

    Public ReadOnly Property stats001periods_db As Folder
        Get
            Return ic.FolderByIndex(slotindex_stats001periods_db)
        End Get
    End Property

    ''' <summary>
    ''' allviqmel and iwviqmel each have their own sort string in a separate slot. Changing
    ''' allviqmel_sort leaves iwviqmel_sort as it was.
    ''' </summary>
    Public ReadOnly Property allviqmel As Folder
        Get
            Return ic.FolderByIndex(slotindex_allviqmel)
        End Get
    End Property

    Public Property allviqmel_sort As String
        Get
            Return ic.StringByIndex(slotindex_allviqmel_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_allviqmel_sort) = value
        End Set
    End Property

    Public ReadOnly Property iwviqmel As Folder
        Get
            Return ic.FolderByIndex(slotindex_iwviqmel)
        End Get
    End Property

    Public Property iwviqmel_sort As String
        Get
            Return ic.StringByIndex(slotindex_iwviqmel_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_iwviqmel_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' stats001periods_changelevel, stats002pc_changelevel and stats002periods_changelevel are
    ''' three separate counters. Only the first has a folder of matching name among these
    ''' properties.
    ''' </summary>
    Public Property stats001periods_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_stats001periods_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_stats001periods_changelevel) = value
        End Set
    End Property

    Public Property stats002pc_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_stats002pc_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_stats002pc_changelevel) = value
        End Set
    End Property

    Public Property stats002periods_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_stats002periods_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_stats002periods_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' report_input_basic and report_output_basic are two read-only folders under different
    ''' constants. The accessors move no data between them.
    ''' </summary>
    Public ReadOnly Property report_input_basic As Folder
        Get
            Return ic.FolderByIndex(slotindex_report_input_basic)
        End Get
    End Property

    Public ReadOnly Property report_output_basic As Folder
        Get
            Return ic.FolderByIndex(slotindex_report_output_basic)
        End Get
    End Property

    ''' <summary>
    ''' mylaunchpad is an object slot. mytiles below is a separate folder that is not read from the
    ''' launchpad object by these accessors.
    ''' </summary>
    Public Property mylaunchpad As launchpad
        Get
            Return ic.ObjectByIndex(slotindex_mylaunchpad)
        End Get
        Set(value As launchpad)
            ic.ObjectByIndex(slotindex_mylaunchpad) = value
        End Set
    End Property

    Public ReadOnly Property mytiles As Folder
        Get
            Return ic.FolderByIndex(slotindex_mytiles)
        End Get
    End Property

    Public ReadOnly Property myvisits As Folder
        Get
            Return ic.FolderByIndex(slotindex_myvisits)
        End Get
    End Property

    ''' <summary>
    ''' myvisits_filter and myvisits_sort are plain strings. Neither accessor applies them to the
    ''' myvisits folder.
    ''' </summary>
    Public Property myvisits_filter As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_filter)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_filter) = value
        End Set
    End Property

    Public Property myvisits_sort As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_sort)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_sort) = value
        End Set
    End Property

    ''' <summary>
    ''' sel_visit holds a customervisit in its own slot. Setting it does not add the visit to
    ''' myvisits or check that it is there.
    ''' </summary>
    Public Property sel_visit As customervisit
        Get
            Return ic.ObjectByIndex(slotindex_sel_visit)
        End Get
        Set(value As customervisit)
            ic.ObjectByIndex(slotindex_sel_visit) = value
        End Set
    End Property

    ''' <summary>
    ''' Each selection value, such as myvisits_ernam, is stored apart from its dropdown_ string.
    ''' Writing the dropdown_ text leaves the selection unchanged and the reverse, so a caller that
    ''' changes one must keep the other consistent.
    ''' </summary>
    Public Property myvisits_ernam As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_ernam) = value
        End Set
    End Property

    Public Property dropdown_myvisits_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_myvisits_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_myvisits_ernam) = value
        End Set
    End Property

    ''' <summary>
    ''' myvisits_pernr and dropdown_myvisits_pernr follow the same split as the ernam pair above and
    ''' are independent of it, so a caller can set ernam without pernr.
    ''' </summary>
    Public Property myvisits_pernr As String
        Get
            Return ic.StringByIndex(slotindex_myvisits_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_myvisits_pernr) = value
        End Set
    End Property

    Public Property dropdown_myvisits_pernr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_myvisits_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_myvisits_pernr) = value
        End Set
    End Property

    ''' <summary>
    ''' inquirytype and dropdown_inquirytype are separate slots, like the ernam and pernr pairs.
    ''' </summary>
    Public Property inquirytype As String
        Get
            Return ic.StringByIndex(slotindex_inquirytype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquirytype) = value
        End Set
    End Property

    Public Property dropdown_inquirytype As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_inquirytype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_inquirytype) = value
        End Set
    End Property

    ''' <summary>
    ''' inquiries_ and newinquiries_ properties use different constants. Choosing a value for one
    ''' list never changes the value or dropdown stored for the other.
    ''' </summary>
    Public Property inquiries_ernam As String
        Get
            Return ic.StringByIndex(slotindex_inquiries_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiries_ernam) = value
        End Set
    End Property

    Public Property dropdown_inquiries_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_inquiries_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_inquiries_ernam) = value
        End Set
    End Property

    Public Property inquiries_pernr As String
        Get
            Return ic.StringByIndex(slotindex_inquiries_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inquiries_pernr) = value
        End Set
    End Property

    Public Property dropdown_inquiries_pernr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_inquiries_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_inquiries_pernr) = value
        End Set
    End Property

    ''' <summary>
    ''' newinquiries_ernam, newinquiries_pernr and their dropdown_ strings are four more independent
    ''' slots. Clearing one leaves the rest as they were.
    ''' </summary>
    Public Property newinquiries_ernam As String
        Get
            Return ic.StringByIndex(slotindex_newinquiries_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newinquiries_ernam) = value
        End Set
    End Property

    Public Property dropdown_newinquiries_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_newinquiries_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_newinquiries_ernam) = value
        End Set
    End Property

    Public Property newinquiries_pernr As String
        Get
            Return ic.StringByIndex(slotindex_newinquiries_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newinquiries_pernr) = value
        End Set
    End Property

    Public Property dropdown_newinquiries_pernr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_newinquiries_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_newinquiries_pernr) = value
        End Set
    End Property

    ''' <summary>
    ''' selected_inquiry_vbeln and selected_inquiry_number are stored separately. Nothing here
    ''' derives one from the other or keeps them in step.
    ''' </summary>
    Public Property selected_inquiry_vbeln As String
        Get
            Return ic.StringByIndex(slotindex_selected_inquiry_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_inquiry_vbeln) = value
        End Set
    End Property

    Public Property selected_inquiry_number As String
        Get
            Return ic.StringByIndex(slotindex_selected_inquiry_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_inquiry_number) = value
        End Set
    End Property

    ''' <summary>
    ''' offertype and dropdown_offertype mirror the inquirytype pair and use their own constants.
    ''' </summary>
    Public Property offertype As String
        Get
            Return ic.StringByIndex(slotindex_offertype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offertype) = value
        End Set
    End Property

    Public Property dropdown_offertype As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_offertype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_offertype) = value
        End Set
    End Property

    ''' <summary>
    ''' offers_ properties are distinct from the newoffers_ ones below. Each of the eight ernam,
    ''' pernr and dropdown_ strings has its own slot.
    ''' </summary>
    Public Property offers_ernam As String
        Get
            Return ic.StringByIndex(slotindex_offers_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offers_ernam) = value
        End Set
    End Property

    Public Property dropdown_offers_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_offers_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_offers_ernam) = value
        End Set
    End Property

    Public Property offers_pernr As String
        Get
            Return ic.StringByIndex(slotindex_offers_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_offers_pernr) = value
        End Set
    End Property

    Public Property dropdown_offers_pernr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_offers_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_offers_pernr) = value
        End Set
    End Property

    ''' <summary>
    ''' newoffers_ernam and newoffers_pernr pair with their dropdown_ strings only by name. The
    ''' accessors keep no link between them.
    ''' </summary>
    Public Property newoffers_ernam As String
        Get
            Return ic.StringByIndex(slotindex_newoffers_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newoffers_ernam) = value
        End Set
    End Property

    Public Property dropdown_newoffers_ernam As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_newoffers_ernam)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_newoffers_ernam) = value
        End Set
    End Property

    Public Property newoffers_pernr As String
        Get
            Return ic.StringByIndex(slotindex_newoffers_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newoffers_pernr) = value
        End Set
    End Property

    Public Property dropdown_newoffers_pernr As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_newoffers_pernr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_newoffers_pernr) = value
        End Set
    End Property

    ''' <summary>
    ''' selected_offer_vbeln and selected_offer_number are two independent strings, separate from
    ''' the selected_inquiry_ pair. Setting an offer selection leaves the inquiry selection
    ''' unchanged.
    ''' </summary>
    Public Property selected_offer_vbeln As String
        Get
            Return ic.StringByIndex(slotindex_selected_offer_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_offer_vbeln) = value
        End Set
    End Property

    Public Property selected_offer_number As String
        Get
            Return ic.StringByIndex(slotindex_selected_offer_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_selected_offer_number) = value
        End Set
    End Property

End Class
