Imports System.Data.SqlClient

''' <summary>
''' Typed accessors over the contact object's slots. Every property reads or writes exactly one slot
''' through a shared index, and ic is inherited from NormeLor.Any. Because the indexes are Shared,
''' they are filled once from one instance and then used by every instance. All contact objects must
''' therefore share the slot layout that was current when Initialize_slotindex last ran.
''' </summary>
Public Class S10_contact
    Inherits NormeLor.Any
    ''' <summary>
    ''' Only sets the inherited class name. The slot indexes are not resolved here, so a new
    ''' instance depends on Initialize_slotindex having already run on some instance.
    ''' </summary>
    Public Sub New()
        ' Visual Basic runs the parameterless constructor of NormeLor.Any before this line, so
        ' whatever that base constructor sets up already exists when S10classname is assigned
        ' here.
        S10classname = "contact"
    End Sub

    '<--------------------------------Slots--------------------------------->
    Friend Shared slotindex_partner As Integer
    ''' <summary>
    ''' Until Initialize_slotindex runs, each of these Integer fields holds 0. Any accessor called
    ''' before then reads or writes slot 0 instead of its own slot.
    ''' </summary>
    Friend Shared slotindex_customer As Integer
    ''' <summary>
    ''' Friend makes these fields visible to the whole assembly, so code outside this class can also
    ''' assign them, and any such assignment moves the slot for every contact at once, just as a
    ''' rerun of Initialize_slotindex does.
    ''' </summary>
    Friend Shared slotindex_lastname As Integer
    Friend Shared slotindex_firstname As Integer
    Friend Shared slotindex_title_p As Integer
    Friend Shared slotindex_tel1_numbr As Integer
    ''' <summary>
    ''' Each _html index is its own field and is resolved from its own name, so nothing here assumes
    ''' the html slot of a number sits next to the plain one.
    ''' </summary>
    Friend Shared slotindex_tel1_numbr_html As Integer
    Friend Shared slotindex_telm_numbr As Integer
    Friend Shared slotindex_telm_numbr_html As Integer
    Friend Shared slotindex_fax_number As Integer
    Friend Shared slotindex_fax_number_html As Integer
    Friend Shared slotindex_function As Integer
    Friend Shared slotindex_email As Integer
    Friend Shared slotindex_parau As Integer
    Friend Shared slotindex_active As Integer
    Friend Shared slotindex_valid As Integer
    Friend Shared slotindex_attendee As Integer
    Friend Shared slotindex_pavip As Integer
    Friend Shared slotindex_abtnr As Integer
    Friend Shared slotindex_pafkt As Integer
    Friend Shared slotindex_parvo As Integer
    ''' <summary>
    ''' The fields carry no slot type. gbdat and gbdatymd are both plain Integer indexes, and only
    ''' the accessor that uses each one decides whether its slot is read as a Date or as a String.
    ''' </summary>
    Friend Shared slotindex_gbdat As Integer
    Friend Shared slotindex_gbdatymd As Integer
    Friend Shared slotindex_famst As Integer
    Friend Shared slotindex_langu As Integer
    Friend Shared slotindex_langu_text As Integer
    Friend Shared slotindex_title As Integer
    Friend Shared slotindex_parnr As Integer
    ''' <summary>
    ''' These 28 fields follow a fixed four-per-group pattern. The same order is kept in
    ''' Initialize_slotindex and in the accessors, so a missing or swapped entry shows up when the
    ''' three lists are compared side by side.
    ''' </summary>
    Friend Shared slotindex_moab1 As Integer
    Friend Shared slotindex_mobi1 As Integer
    Friend Shared slotindex_moab2 As Integer
    Friend Shared slotindex_mobi2 As Integer
    Friend Shared slotindex_diab1 As Integer
    Friend Shared slotindex_dibi1 As Integer
    Friend Shared slotindex_diab2 As Integer
    Friend Shared slotindex_dibi2 As Integer
    Friend Shared slotindex_miab1 As Integer
    Friend Shared slotindex_mibi1 As Integer
    Friend Shared slotindex_miab2 As Integer
    Friend Shared slotindex_mibi2 As Integer
    Friend Shared slotindex_doab1 As Integer
    Friend Shared slotindex_dobi1 As Integer
    Friend Shared slotindex_doab2 As Integer
    Friend Shared slotindex_dobi2 As Integer
    Friend Shared slotindex_frab1 As Integer
    Friend Shared slotindex_frbi1 As Integer
    Friend Shared slotindex_frab2 As Integer
    Friend Shared slotindex_frbi2 As Integer
    Friend Shared slotindex_saab1 As Integer
    Friend Shared slotindex_sabi1 As Integer
    Friend Shared slotindex_saab2 As Integer
    Friend Shared slotindex_sabi2 As Integer
    Friend Shared slotindex_soab1 As Integer
    Friend Shared slotindex_sobi1 As Integer
    Friend Shared slotindex_soab2 As Integer
    Friend Shared slotindex_sobi2 As Integer
    Friend Shared slotindex_classification_html As Integer
    Friend Shared slotindex_classification_input_html As Integer
    Friend Shared slotindex_atnamlist As Integer
    ''' <summary>
    ''' Unlike its neighbours, this index is passed to FolderByIndex rather than StringByIndex, so
    ''' the slot it names is read as a folder.
    ''' </summary>
    Friend Shared slotindex_classification_values As Integer
    Friend Shared slotindex_fullname As Integer
    Friend Shared slotindex_linktel As Integer
    Friend Shared slotindex_linkemail As Integer
    Friend Shared slotindex_department As Integer
    Friend Shared slotindex_texts As Integer
    Friend Shared slotindex_visits As Integer
    Friend Shared slotindex_rfcmessages As Integer
    ''' <summary>
    ''' mys10cis and mysapdialog are the only indexes passed to ObjectByIndex. Every other index
    ''' goes to StringByIndex, DateByIndex or FolderByIndex.
    ''' </summary>
    Friend Shared slotindex_mys10cis As Integer
    Friend Shared slotindex_ddl As Integer
    Friend Shared slotindex_lfunction As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_mysapdialog As Integer
    Friend Shared slotindex_cvtexts As Integer
    ''' <summary>
    ''' The nine _all indexes are only ever passed to FolderByIndex, so none of them has a setter.
    ''' nmail_all and tdidx_all have no single-value index of the same stem in this class.
    ''' </summary>
    Friend Shared slotindex_pavip_all As Integer
    Friend Shared slotindex_abtnr_all As Integer
    Friend Shared slotindex_pafkt_all As Integer
    Friend Shared slotindex_parvo_all As Integer
    Friend Shared slotindex_famst_all As Integer
    Friend Shared slotindex_nmail_all As Integer
    Friend Shared slotindex_langu_all As Integer
    Friend Shared slotindex_title_all As Integer
    Friend Shared slotindex_tdidx_all As Integer

    ''' <summary>
    ''' Resolves every slot name once and stores the index in a shared field. It must run before any
    ''' property below is used. Running it again, from any instance, overwrites the indexes for all
    ''' instances at once. The assignments are independent of each other, so their order does not
    ''' matter. A new slot needs three things to match: a field above, a line here, and an accessor
    ''' below. If the line here is left out, its index stays 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Every lookup goes through the ic of the instance this runs on, so that instance's layout
        ' decides the indexes all contacts use. For example, if that ic resolves "partner" to 3,
        ' slotindex_partner becomes 3, and the partner property on any contact then reads and
        ' writes index 3.
        slotindex_partner = ic.IndexByName("partner")
        ' IndexByName's result is stored exactly as returned. Nothing here checks it or reports a
        ' name the layout lacks, so a typo in one of these string literals compiles without
        ' complaint.
        slotindex_customer = ic.IndexByName("customer")
        slotindex_lastname = ic.IndexByName("lastname")
        slotindex_firstname = ic.IndexByName("firstname")
        slotindex_title_p = ic.IndexByName("title_p")
        slotindex_tel1_numbr = ic.IndexByName("tel1_numbr")
        slotindex_tel1_numbr_html = ic.IndexByName("tel1_numbr_html")
        slotindex_telm_numbr = ic.IndexByName("telm_numbr")
        slotindex_telm_numbr_html = ic.IndexByName("telm_numbr_html")
        slotindex_fax_number = ic.IndexByName("fax_number")
        slotindex_fax_number_html = ic.IndexByName("fax_number_html")
        ' The slot name is the plain string "function"; only the property below needs brackets.
        slotindex_function = ic.IndexByName("function")
        slotindex_email = ic.IndexByName("email")
        slotindex_parau = ic.IndexByName("parau")
        slotindex_active = ic.IndexByName("active")
        slotindex_valid = ic.IndexByName("valid")
        slotindex_attendee = ic.IndexByName("attendee")
        slotindex_pavip = ic.IndexByName("pavip")
        slotindex_abtnr = ic.IndexByName("abtnr")
        slotindex_pafkt = ic.IndexByName("pafkt")
        slotindex_parvo = ic.IndexByName("parvo")
        ' gbdat and gbdatymd are resolved separately, so one name can be present in the layout
        ' without the other. The method neither compares nor pairs them.
        slotindex_gbdat = ic.IndexByName("gbdat")
        slotindex_gbdatymd = ic.IndexByName("gbdatymd")
        slotindex_famst = ic.IndexByName("famst")
        slotindex_langu = ic.IndexByName("langu")
        slotindex_langu_text = ic.IndexByName("langu_text")
        slotindex_title = ic.IndexByName("title")
        slotindex_parnr = ic.IndexByName("parnr")
        ' Each weekday group adds four lookups, 28 in all from moab1 to sobi2. Dropping one leaves
        ' its field at 0, so that property would then share slot 0 with any other unresolved
        ' index.
        slotindex_moab1 = ic.IndexByName("moab1")
        slotindex_mobi1 = ic.IndexByName("mobi1")
        slotindex_moab2 = ic.IndexByName("moab2")
        slotindex_mobi2 = ic.IndexByName("mobi2")
        slotindex_diab1 = ic.IndexByName("diab1")
        slotindex_dibi1 = ic.IndexByName("dibi1")
        slotindex_diab2 = ic.IndexByName("diab2")
        slotindex_dibi2 = ic.IndexByName("dibi2")
        slotindex_miab1 = ic.IndexByName("miab1")
        slotindex_mibi1 = ic.IndexByName("mibi1")
        slotindex_miab2 = ic.IndexByName("miab2")
        slotindex_mibi2 = ic.IndexByName("mibi2")
        slotindex_doab1 = ic.IndexByName("doab1")
        slotindex_dobi1 = ic.IndexByName("dobi1")
        slotindex_doab2 = ic.IndexByName("doab2")
        slotindex_dobi2 = ic.IndexByName("dobi2")
        slotindex_frab1 = ic.IndexByName("frab1")
        slotindex_frbi1 = ic.IndexByName("frbi1")
        slotindex_frab2 = ic.IndexByName("frab2")
        slotindex_frbi2 = ic.IndexByName("frbi2")
        slotindex_saab1 = ic.IndexByName("saab1")
        slotindex_sabi1 = ic.IndexByName("sabi1")
        slotindex_saab2 = ic.IndexByName("saab2")
        slotindex_sabi2 = ic.IndexByName("sabi2")
        slotindex_soab1 = ic.IndexByName("soab1")
        slotindex_sobi1 = ic.IndexByName("sobi1")
        slotindex_soab2 = ic.IndexByName("soab2")
        slotindex_sobi2 = ic.IndexByName("sobi2")
        ' classification_html and classification_input_html are two names with two indexes. The
        ' folder classification_values and the string atnamlist are resolved apart from them as
        ' well.
        slotindex_classification_html = ic.IndexByName("classification_html")
        slotindex_classification_input_html = ic.IndexByName("classification_input_html")
        slotindex_atnamlist = ic.IndexByName("atnamlist")
        slotindex_classification_values = ic.IndexByName("classification_values")
        slotindex_fullname = ic.IndexByName("fullname")
        slotindex_linktel = ic.IndexByName("linktel")
        slotindex_linkemail = ic.IndexByName("linkemail")
        slotindex_department = ic.IndexByName("department")
        slotindex_texts = ic.IndexByName("texts")
        slotindex_visits = ic.IndexByName("visits")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        ' The two object-slot names are looked up the same way as the string and folder names.
        ' IndexByName is not told which kind of slot is expected.
        slotindex_mys10cis = ic.IndexByName("mys10cis")
        slotindex_ddl = ic.IndexByName("ddl")
        slotindex_lfunction = ic.IndexByName("lfunction")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")
        slotindex_cvtexts = ic.IndexByName("cvtexts")
        ' The _all names are looked up independently of their stems, so pavip_all gets its own
        ' index even though pavip was resolved earlier.
        slotindex_pavip_all = ic.IndexByName("pavip_all")
        slotindex_abtnr_all = ic.IndexByName("abtnr_all")
        slotindex_pafkt_all = ic.IndexByName("pafkt_all")
        slotindex_parvo_all = ic.IndexByName("parvo_all")
        slotindex_famst_all = ic.IndexByName("famst_all")
        slotindex_nmail_all = ic.IndexByName("nmail_all")
        slotindex_langu_all = ic.IndexByName("langu_all")
        slotindex_title_all = ic.IndexByName("title_all")
        ' The method returns nothing and sets no flag, so callers cannot ask whether it has run.
        ' The fields also cannot tell a resolved index of 0 apart from one that was never
        ' assigned.
        slotindex_tdidx_all = ic.IndexByName("tdidx_all")
    End Sub

    ''' <summary>
    ''' Each string property is a direct pass-through with no trimming, validation or conversion.
    ''' Whatever string is set is what the next get returns from that slot.
    ''' </summary>
    Public Property partner As String
        Get
            ' The getter keeps no copy. Each read goes back to ic through the shared index, so a
            ' value written by other code using the same slot is seen on the next read.
            Return ic.StringByIndex(slotindex_partner)
        End Get
        Set(value As String)
            ' A Nothing value is handed to StringByIndex unchanged. What that slot returns
            ' afterwards is decided there, not here.
            ic.StringByIndex(slotindex_partner) = value
        End Set
    End Property
    ''' <summary>
    ''' customer and partner are separate slots, and each is written only through its own setter in
    ''' this class.
    ''' </summary>
    Public Property customer As String
        Get
            Return ic.StringByIndex(slotindex_customer)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_customer) = value
        End Set
    End Property
    ''' <summary>
    ''' lastname, firstname and fullname are three independent slots. Setting lastname or firstname
    ''' does not rebuild fullname, which keeps its old text until it is set itself.
    ''' </summary>
    Public Property lastname As String
        Get
            Return ic.StringByIndex(slotindex_lastname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lastname) = value
        End Set
    End Property
    Public Property firstname As String
        Get
            Return ic.StringByIndex(slotindex_firstname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_firstname) = value
        End Set
    End Property
    ''' <summary>
    ''' title_p and title are distinct slots with distinct indexes, and title_all is a third,
    ''' folder-typed slot. Writing one of them leaves the others untouched.
    ''' </summary>
    Public Property title_p As String
        Get
            Return ic.StringByIndex(slotindex_title_p)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_title_p) = value
        End Set
    End Property
    ''' <summary>
    ''' tel1_numbr, its _html form and linktel each have their own slot. Setting the number here
    ''' leaves linktel as it was.
    ''' </summary>
    Public Property tel1_numbr As String
        Get
            Return ic.StringByIndex(slotindex_tel1_numbr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tel1_numbr) = value
        End Set
    End Property
    ''' <summary>
    ''' The _html slot is separate from tel1_numbr. Setting one here never changes the other, so any
    ''' caller that updates the number must also update this slot if both are shown.
    ''' </summary>
    Public Property tel1_numbr_html As String
        Get
            Return ic.StringByIndex(slotindex_tel1_numbr_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tel1_numbr_html) = value
        End Set
    End Property
    ''' <summary>
    ''' telm_numbr keeps the same rule as tel1_numbr: the plain slot and the _html slot are written
    ''' separately.
    ''' </summary>
    Public Property telm_numbr As String
        Get
            Return ic.StringByIndex(slotindex_telm_numbr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telm_numbr) = value
        End Set
    End Property
    Public Property telm_numbr_html As String
        Get
            Return ic.StringByIndex(slotindex_telm_numbr_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_telm_numbr_html) = value
        End Set
    End Property
    ''' <summary>
    ''' fax_number and fax_number_html are likewise two slots, and this class keeps no link between
    ''' them.
    ''' </summary>
    Public Property fax_number As String
        Get
            Return ic.StringByIndex(slotindex_fax_number)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax_number) = value
        End Set
    End Property
    Public Property fax_number_html As String
        Get
            Return ic.StringByIndex(slotindex_fax_number_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fax_number_html) = value
        End Set
    End Property
    ''' <summary>
    ''' Function is a reserved word in Visual Basic, so the property name must stay bracketed.
    ''' Callers can still write contact.function.
    ''' </summary>
    Public Property [function] As String
        Get
            ' This reads the slot resolved from the name "function", which is a different name
            ' from the one behind lfunction, so the two properties address different slots once
            ' indexes are resolved.
            Return ic.StringByIndex(slotindex_function)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_function) = value
        End Set
    End Property
    ''' <summary>
    ''' email and linkemail are separate slots. Updating email here touches neither linkemail nor
    ''' the nmail_all folder.
    ''' </summary>
    Public Property email As String
        Get
            Return ic.StringByIndex(slotindex_email)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_email) = value
        End Set
    End Property
    Public Property parau As String
        Get
            Return ic.StringByIndex(slotindex_parau)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parau) = value
        End Set
    End Property
    ''' <summary>
    ''' active and valid are typed String, not Boolean, so a flag is whatever text was stored. Any
    ''' test on it is a string comparison that this class neither defines nor normalizes.
    ''' </summary>
    Public Property active As String
        Get
            Return ic.StringByIndex(slotindex_active)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_active) = value
        End Set
    End Property
    Public Property valid As String
        Get
            Return ic.StringByIndex(slotindex_valid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_valid) = value
        End Set
    End Property
    ''' <summary>
    ''' attendee is likewise a plain string, and this class converts it to no other type.
    ''' </summary>
    Public Property attendee As String
        Get
            Return ic.StringByIndex(slotindex_attendee)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_attendee) = value
        End Set
    End Property
    Public Property pavip As String
        Get
            Return ic.StringByIndex(slotindex_pavip)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pavip) = value
        End Set
    End Property
    Public Property abtnr As String
        Get
            Return ic.StringByIndex(slotindex_abtnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abtnr) = value
        End Set
    End Property
    Public Property pafkt As String
        Get
            Return ic.StringByIndex(slotindex_pafkt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pafkt) = value
        End Set
    End Property
    Public Property parvo As String
        Get
            Return ic.StringByIndex(slotindex_parvo)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parvo) = value
        End Set
    End Property
    ''' <summary>
    ''' Only this accessor goes through DateByIndex, so it is typed Date. The Date form and gbdatymd
    ''' are two separate slots, and writing one leaves the other as it was.
    ''' </summary>
    Public Property gbdat As Date
        Get
            ' Because Date is a value type, this getter cannot return Nothing the way the string
            ' properties can. Assigning Nothing to gbdat in Visual Basic passes Date's default
            ' value, not a null.
            Return ic.DateByIndex(slotindex_gbdat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_gbdat) = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a string alongside gbdat. This class does not derive it from gbdat or keep the two
    ''' in step.
    ''' </summary>
    Public Property gbdatymd As String
        Get
            Return ic.StringByIndex(slotindex_gbdatymd)
        End Get
        Set(value As String)
            ' Any string is stored whatever its layout. Nothing here checks that it follows a date
            ' format.
            ic.StringByIndex(slotindex_gbdatymd) = value
        End Set
    End Property
    Public Property famst As String
        Get
            Return ic.StringByIndex(slotindex_famst)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_famst) = value
        End Set
    End Property
    ''' <summary>
    ''' langu and langu_text are two slots. Setting langu leaves langu_text with its previous text,
    ''' and the langu_all folder is a third slot.
    ''' </summary>
    Public Property langu As String
        Get
            Return ic.StringByIndex(slotindex_langu)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_langu) = value
        End Set
    End Property
    Public Property langu_text As String
        Get
            Return ic.StringByIndex(slotindex_langu_text)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_langu_text) = value
        End Set
    End Property
    Public Property title As String
        Get
            Return ic.StringByIndex(slotindex_title)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_title) = value
        End Set
    End Property
    Public Property parnr As String
        Get
            Return ic.StringByIndex(slotindex_parnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_parnr) = value
        End Set
    End Property
    ''' <summary>
    ''' The weekday groups are 28 plain string slots, seven groups of ab1, bi1, ab2 and bi2. The
    ''' setters accept any string and check neither format nor the order within a pair.
    ''' </summary>
    Public Property moab1 As String
        Get
            Return ic.StringByIndex(slotindex_moab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_moab1) = value
        End Set
    End Property
    ''' <summary>
    ''' Within a group the ab and bi slots are written one call at a time, so between two setter
    ''' calls a pair can hold one new value and one old one.
    ''' </summary>
    Public Property mobi1 As String
        Get
            Return ic.StringByIndex(slotindex_mobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mobi1) = value
        End Set
    End Property
    Public Property moab2 As String
        Get
            Return ic.StringByIndex(slotindex_moab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_moab2) = value
        End Set
    End Property
    Public Property mobi2 As String
        Get
            Return ic.StringByIndex(slotindex_mobi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mobi2) = value
        End Set
    End Property
    ''' <summary>
    ''' The di, mi, do, fr, sa and so groups repeat the mo pattern exactly. Each accessor differs
    ''' from its neighbours only in the index field it passes.
    ''' </summary>
    Public Property diab1 As String
        Get
            Return ic.StringByIndex(slotindex_diab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_diab1) = value
        End Set
    End Property
    Public Property dibi1 As String
        Get
            Return ic.StringByIndex(slotindex_dibi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dibi1) = value
        End Set
    End Property
    Public Property diab2 As String
        Get
            Return ic.StringByIndex(slotindex_diab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_diab2) = value
        End Set
    End Property
    Public Property dibi2 As String
        Get
            Return ic.StringByIndex(slotindex_dibi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dibi2) = value
        End Set
    End Property
    Public Property miab1 As String
        Get
            Return ic.StringByIndex(slotindex_miab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_miab1) = value
        End Set
    End Property
    Public Property mibi1 As String
        Get
            Return ic.StringByIndex(slotindex_mibi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mibi1) = value
        End Set
    End Property
    Public Property miab2 As String
        Get
            Return ic.StringByIndex(slotindex_miab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_miab2) = value
        End Set
    End Property
    Public Property mibi2 As String
        Get
            Return ic.StringByIndex(slotindex_mibi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mibi2) = value
        End Set
    End Property
    Public Property doab1 As String
        Get
            Return ic.StringByIndex(slotindex_doab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doab1) = value
        End Set
    End Property
    Public Property dobi1 As String
        Get
            Return ic.StringByIndex(slotindex_dobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dobi1) = value
        End Set
    End Property
    Public Property doab2 As String
        Get
            Return ic.StringByIndex(slotindex_doab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_doab2) = value
        End Set
    End Property
    Public Property dobi2 As String
        Get
            Return ic.StringByIndex(slotindex_dobi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dobi2) = value
        End Set
    End Property
    Public Property frab1 As String
        Get
            Return ic.StringByIndex(slotindex_frab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frab1) = value
        End Set
    End Property
    Public Property frbi1 As String
        Get
            Return ic.StringByIndex(slotindex_frbi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frbi1) = value
        End Set
    End Property
    Public Property frab2 As String
        Get
            Return ic.StringByIndex(slotindex_frab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frab2) = value
        End Set
    End Property
    Public Property frbi2 As String
        Get
            Return ic.StringByIndex(slotindex_frbi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_frbi2) = value
        End Set
    End Property
    Public Property saab1 As String
        Get
            Return ic.StringByIndex(slotindex_saab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saab1) = value
        End Set
    End Property
    Public Property sabi1 As String
        Get
            Return ic.StringByIndex(slotindex_sabi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sabi1) = value
        End Set
    End Property
    Public Property saab2 As String
        Get
            Return ic.StringByIndex(slotindex_saab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saab2) = value
        End Set
    End Property
    Public Property sabi2 As String
        Get
            Return ic.StringByIndex(slotindex_sabi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sabi2) = value
        End Set
    End Property
    Public Property soab1 As String
        Get
            Return ic.StringByIndex(slotindex_soab1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_soab1) = value
        End Set
    End Property
    Public Property sobi1 As String
        Get
            Return ic.StringByIndex(slotindex_sobi1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sobi1) = value
        End Set
    End Property
    Public Property soab2 As String
        Get
            Return ic.StringByIndex(slotindex_soab2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_soab2) = value
        End Set
    End Property
    ''' <summary>
    ''' Because these accessors are identical apart from the field name, pairing a property with a
    ''' neighbour's field would still compile and quietly use that neighbour's slot. The field named
    ''' in each Get and Set must match the property.
    ''' </summary>
    Public Property sobi2 As String
        Get
            Return ic.StringByIndex(slotindex_sobi2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sobi2) = value
        End Set
    End Property
    ''' <summary>
    ''' classification_html and classification_input_html are two strings kept apart from the
    ''' classification_values folder. Filling the folder rebuilds neither string here.
    ''' </summary>
    Public Property classification_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_html) = value
        End Set
    End Property
    Public Property classification_input_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_input_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_input_html) = value
        End Set
    End Property
    ''' <summary>
    ''' atnamlist is stored as one string, while classification_values is a folder. This class
    ''' neither splits the string nor keeps it in step with the folder's entries.
    ''' </summary>
    Public Property atnamlist As String
        Get
            Return ic.StringByIndex(slotindex_atnamlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_atnamlist) = value
        End Set
    End Property
    ''' <summary>
    ''' Folder slots are exposed read-only. Callers change the folder's contents but cannot put a
    ''' different folder in the slot through this class.
    ''' </summary>
    Public ReadOnly Property classification_values As NormeLor.Folder
        Get
            ' The property holds no reference of its own. Every read calls FolderByIndex again
            ' with the shared index.
            Return ic.FolderByIndex(slotindex_classification_values)
        End Get
    End Property
    Public Property fullname As String
        Get
            Return ic.StringByIndex(slotindex_fullname)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_fullname) = value
        End Set
    End Property
    ''' <summary>
    ''' linktel and linkemail are strings in their own slots. This class does not build them from
    ''' tel1_numbr or email.
    ''' </summary>
    Public Property linktel As String
        Get
            Return ic.StringByIndex(slotindex_linktel)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_linktel) = value
        End Set
    End Property
    Public Property linkemail As String
        Get
            Return ic.StringByIndex(slotindex_linkemail)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_linkemail) = value
        End Set
    End Property
    Public Property department As String
        Get
            Return ic.StringByIndex(slotindex_department)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_department) = value
        End Set
    End Property
    Public ReadOnly Property texts As NormeLor.Folder
        Get
            ' texts and cvtexts are two folders with two indexes, so adding an entry to one does
            ' not add it to the other.
            Return ic.FolderByIndex(slotindex_texts)
        End Get
    End Property
    Public ReadOnly Property visits As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_visits)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' Object slots are read and written through ObjectByIndex. This property adds no check beyond
    ''' its declared type.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            ' If ObjectByIndex is typed more broadly than veltemex, this Return relies on an
            ' implicit conversion, which throws InvalidCastException at run time when the slot
            ' holds some other type.
            Return ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(value As veltemex)
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property
    Public ReadOnly Property ddl As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_ddl)
        End Get
    End Property
    ''' <summary>
    ''' lfunction is resolved from its own name, separately from the slot behind [function].
    ''' </summary>
    Public Property lfunction As String
        Get
            Return ic.StringByIndex(slotindex_lfunction)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_lfunction) = value
        End Set
    End Property
    ''' <summary>
    ''' rfc_input and rfc_output are distinct folders, and rfcmessages is a third. This class moves
    ''' no entries between them.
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
    ''' Like mys10cis, this holds a reference in an object slot. Setting it replaces the reference
    ''' for this contact only, not for other instances.
    ''' </summary>
    Public Property mysapdialog As sapdialog
        Get
            ' The same conversion rule as mys10cis applies here. When the conversion is implicit,
            ' a slot holding an object of another type fails at this Return.
            Return ic.ObjectByIndex(slotindex_mysapdialog)
        End Get
        Set(value As sapdialog)
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property
    Public ReadOnly Property cvtexts As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_cvtexts)
        End Get
    End Property
    ''' <summary>
    ''' The _all folders each have their own slot, separate from the single-value slot of the same
    ''' stem. Filling pavip_all, for example, does not set pavip.
    ''' </summary>
    Public ReadOnly Property pavip_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_pavip_all)
        End Get
    End Property
    Public ReadOnly Property abtnr_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_abtnr_all)
        End Get
    End Property
    Public ReadOnly Property pafkt_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_pafkt_all)
        End Get
    End Property
    Public ReadOnly Property parvo_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_parvo_all)
        End Get
    End Property
    Public ReadOnly Property famst_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_famst_all)
        End Get
    End Property
    ''' <summary>
    ''' nmail_all has no single-value nmail slot in this class, unlike most of the _all folders, so
    ''' there is no string property to keep in step with it.
    ''' </summary>
    Public ReadOnly Property nmail_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_nmail_all)
        End Get
    End Property
    Public ReadOnly Property langu_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_langu_all)
        End Get
    End Property
    Public ReadOnly Property title_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_title_all)
        End Get
    End Property
    ''' <summary>
    ''' tdidx_all likewise has no tdidx slot here. Like every folder index in this class, its value
    ''' comes only from Initialize_slotindex.
    ''' </summary>
    Public ReadOnly Property tdidx_all As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_tdidx_all)
        End Get
    End Property

    ''' <summary>
    ''' Each call builds a new wrapper over this instance's ic. Nothing is cached, and every wrapper
    ''' sees the same underlying slots.
    ''' </summary>
    Public Function Slot() As S10_Slots_contact
        ' The wrapper is given ic, not this contact, so it works on the same slots without going
        ' through the properties above. Calling Slot twice yields two wrappers over the same ic.
        Return New S10_Slots_contact(ic)
    End Function

End Class
