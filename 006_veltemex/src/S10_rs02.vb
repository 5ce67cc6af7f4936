' Gives typed access to named slots reached through ic, for the class whose S10classname is
' "rs02". Initialize_slotindex looks up each slot name once through ic.IndexByName and keeps the
' resulting position in a Shared Integer field. From then on, each property reads or writes
' through that cached position, using the accessor that matches the property's type:
' StringByIndex, DateByIndex, IntegerByIndex, BooleanByIndex, or FolderByIndex for read-only
' folder slots. Because the positions are Shared, one call fills them for every instance, and that
' call must come before any property is touched. Slot hands the same ic to a new S10_Slots_rs02
' for callers who need that view instead.
Imports NormeLor       'Import the classes of the NormeLor.DLL

''' <summary>
''' Holds no slot values in fields of its own. Every value lives behind ic and is reached by a
''' position stored in a Shared field, so this object is only a typed lens over whatever ic
''' currently holds.
''' </summary>
Public Class S10_rs02
    Inherits Any

    ''' <summary>
    ''' Each slotindex_ field caches the position returned by ic.IndexByName for the slot of the
    ''' same name. Friend Shared means there is one copy for the whole class, visible anywhere in
    ''' the assembly. The field stays 0, the VB default for Integer, until Initialize_slotindex
    ''' assigns it.
    ''' </summary>
    Friend Shared slotindex_aufnr As Integer
    Friend Shared slotindex_vornr As Integer
    Friend Shared slotindex_aufpl As Integer
    Friend Shared slotindex_aplzl As Integer
    Friend Shared slotindex_arbid As Integer
    ''' <summary>
    ''' From here on, fsavd, ssedd, ntanf, ntend, isdd and iedd are served as Date, while the slot
    ''' right after each of them is served as String. The field is only an Integer position either
    ''' way; the type choice is made in the property, not here.
    ''' </summary>
    Friend Shared slotindex_fsavd As Integer
    Friend Shared slotindex_fsavz As Integer
    Friend Shared slotindex_ssedd As Integer
    Friend Shared slotindex_ssedz As Integer
    Friend Shared slotindex_ntanf As Integer
    Friend Shared slotindex_ntanz As Integer
    Friend Shared slotindex_ntend As Integer
    Friend Shared slotindex_ntenz As Integer
    Friend Shared slotindex_isdd As Integer
    Friend Shared slotindex_isdz As Integer
    Friend Shared slotindex_iedd As Integer
    Friend Shared slotindex_iedz As Integer
    ''' <summary>
    ''' larnt and larntt, like auart and auartt below, are separate positions. Writing through one
    ''' never changes the other unless ic itself links the two slots.
    ''' </summary>
    Friend Shared slotindex_larnt As Integer
    Friend Shared slotindex_larntt As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_auartt As Integer
    Friend Shared slotindex_equnr As Integer
    Friend Shared slotindex_eqktx As Integer
    ''' <summary>
    ''' kunnr and kunn2 each get a position here and a second one further down (kunnr_out,
    ''' kunn2_out). Those are distinct slots, not views of the same value.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_pstlz As Integer
    Friend Shared slotindex_stras As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_telf1 As Integer
    Friend Shared slotindex_kunn2 As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_name2 As Integer
    Friend Shared slotindex_ltxa1 As Integer
    Friend Shared slotindex_rueck As Integer
    Friend Shared slotindex_rmzhl As Integer
    ''' <summary>
    ''' statlist is a String slot with its own position, independent of sysstatlist, appstatlist and
    ''' the two text lists declared later.
    ''' </summary>
    Friend Shared slotindex_statlist As Integer
    Friend Shared slotindex_parnr As Integer
    Friend Shared slotindex_apname1 As Integer
    Friend Shared slotindex_apnamev As Integer
    Friend Shared slotindex_aptelnr1 As Integer
    Friend Shared slotindex_aptelnrm As Integer
    Friend Shared slotindex_sernr As Integer
    ''' <summary>
    ''' gwldt, gwlen and inbdt are positions of Date-typed slots, unlike most neighbours, which hold
    ''' String slots.
    ''' </summary>
    Friend Shared slotindex_gwldt As Integer
    Friend Shared slotindex_gwlen As Integer
    Friend Shared slotindex_inbdt As Integer
    Friend Shared slotindex_tplnr As Integer
    Friend Shared slotindex_pltxt As Integer
    Friend Shared slotindex_ktext As Integer
    Friend Shared slotindex_longtext As Integer
    Friend Shared slotindex_longtextv As Integer
    ''' <summary>
    ''' objnrk and objnrv are two separate positions. Nothing in this class copies or compares one
    ''' against the other.
    ''' </summary>
    Friend Shared slotindex_objnrk As Integer
    Friend Shared slotindex_objnrv As Integer
    ''' <summary>
    ''' erdat and aedat are read and written through DateByIndex, so callers get a Date rather than
    ''' text for them.
    ''' </summary>
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_aedat As Integer
    Friend Shared slotindex_newappstat As Integer
    Friend Shared slotindex_sysstatlist As Integer
    Friend Shared slotindex_appstatlist As Integer
    Friend Shared slotindex_sysstattxtlist As Integer
    Friend Shared slotindex_appstattxtlist As Integer
    ''' <summary>
    ''' color1, color2 and hatchcolor point at Integer slots. The stored position says nothing about
    ''' the colour value, which is whatever Integer was last written through IntegerByIndex.
    ''' </summary>
    Friend Shared slotindex_color1 As Integer
    Friend Shared slotindex_color2 As Integer
    Friend Shared slotindex_hatchcolor As Integer
    ''' <summary>
    ''' isreadonly, suppress and suppress_in_list point at Boolean slots. This class only stores and
    ''' returns them; no property here consults them before reading or writing.
    ''' </summary>
    Friend Shared slotindex_isreadonly As Integer
    Friend Shared slotindex_suppress As Integer
    Friend Shared slotindex_suppress_in_list As Integer
    Friend Shared slotindex_eventtype As Integer
    ''' <summary>
    ''' The *out positions pair a Date slot (date1out, date2out) with a String slot (time1out,
    ''' time2out), repeating the Date-plus-String pattern of the fsavd group.
    ''' </summary>
    Friend Shared slotindex_date1out As Integer
    Friend Shared slotindex_time1out As Integer
    Friend Shared slotindex_date2out As Integer
    Friend Shared slotindex_time2out As Integer
    Friend Shared slotindex_kunnr_out As Integer
    Friend Shared slotindex_kunn2_out As Integer
    Friend Shared slotindex_aufnr_out As Integer
    Friend Shared slotindex_equnr_out As Integer
    Friend Shared slotindex_sernr_out As Integer
    ''' <summary>
    ''' eqktx_pdf_out is a String slot distinct from eqktx, so filling one leaves the other as it
    ''' was.
    ''' </summary>
    Friend Shared slotindex_eqktx_pdf_out As Integer
    Friend Shared slotindex_components_html As Integer
    Friend Shared slotindex_statlist_html As Integer
    Friend Shared slotindex_userstatcategory As Integer
    ''' <summary>
    ''' components is the first position later passed to FolderByIndex rather than a typed scalar
    ''' accessor. The same lookup is used whatever the slot's type; only the property decides which
    ''' accessor is applied.
    ''' </summary>
    Friend Shared slotindex_components As Integer
    ''' <summary>
    ''' The display_button_ positions all point at Boolean slots. Nothing in this class derives them
    ''' from status fields; each is just the last value written.
    ''' </summary>
    Friend Shared slotindex_display_button_accept As Integer
    Friend Shared slotindex_display_button_confirm As Integer
    Friend Shared slotindex_display_button_complete As Integer
    Friend Shared slotindex_display_button_sparepart As Integer
    Friend Shared slotindex_display_button_newkunnr As Integer
    Friend Shared slotindex_display_button_newequnr As Integer
    Friend Shared slotindex_display_button_newsernr As Integer
    Friend Shared slotindex_customeraddress As Integer
    Friend Shared slotindex_status_icon As Integer
    Friend Shared slotindex_new_confirmation As Integer
    Friend Shared slotindex_new_additionalservices As Integer
    ''' <summary>
    ''' confirmations and allconfirmations are two different folder positions. Filling one does not
    ''' fill the other through this class.
    ''' </summary>
    Friend Shared slotindex_confirmations As Integer
    Friend Shared slotindex_allconfirmations As Integer
    Friend Shared slotindex_confirmation_report_html As Integer
    Friend Shared slotindex_new_movement As Integer
    Friend Shared slotindex_new_equipmentmeasurings As Integer
    Friend Shared slotindex_contn As Integer
    Friend Shared slotindex_contn_pdf_out As Integer
    Friend Shared slotindex_dropdown_contn As Integer
    Friend Shared slotindex_contacts_input As Integer
    Friend Shared slotindex_contacts_output As Integer
    Friend Shared slotindex_serviceorder_pdf As Integer
    ''' <summary>
    ''' tbmot is served as a folder, while bemot and dropdown_bemot right after it are String slots.
    ''' Changing the type of one of them means changing its property's accessor as well.
    ''' </summary>
    Friend Shared slotindex_tbmot As Integer
    Friend Shared slotindex_bemot As Integer
    Friend Shared slotindex_dropdown_bemot As Integer
    ''' <summary>
    ''' dropdown_meins is a String slot and all_meins a folder slot. Each has its own position even
    ''' though their names overlap.
    ''' </summary>
    Friend Shared slotindex_dropdown_meins As Integer
    Friend Shared slotindex_all_meins As Integer
    Friend Shared slotindex_learr As Integer
    Friend Shared slotindex_dropdown_learr As Integer
    Friend Shared slotindex_longtextoperation As Integer
    Friend Shared slotindex_dropdown_lgort As Integer
    Friend Shared slotindex_user_fullname As Integer
    Friend Shared slotindex_pdf_language As Integer
    Friend Shared slotindex_signature As Integer
    Friend Shared slotindex_signature_html As Integer
    Friend Shared slotindex_signature_person As Integer
    Friend Shared slotindex_html_longtext As Integer
    Friend Shared slotindex_longtextoperation_pdf As Integer
    Friend Shared slotindex_date_text As Integer
    ''' <summary>
    ''' confirmation_changelevel, changelevel and rapport_changelevel are Integer slots. Any
    ''' counting on them happens in callers, through separate read and write calls.
    ''' </summary>
    Friend Shared slotindex_confirmation_changelevel As Integer
    Friend Shared slotindex_changelevel As Integer
    Friend Shared slotindex_rapport_changelevel As Integer
    Friend Shared slotindex_attachments As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchset As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    ''' <summary>
    ''' materialsearch_updatelevel is the only Integer among the material search positions; the
    ''' searchtext, searchtype, searchset and searchcomment positions are String slots.
    ''' </summary>
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    Friend Shared slotindex_allmard As Integer
    Friend Shared slotindex_allmsku As Integer
    Friend Shared slotindex_materialsearch2 As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer

    ''' <summary>
    ''' rfcmessages stands apart from the list by a blank line, but it is declared, resolved and
    ''' used exactly like the fields above.
    ''' </summary>
    Friend Shared slotindex_rfcmessages As Integer

    ''' <summary>
    ''' The constructor sets only the inherited class name. It does not call Initialize_slotindex,
    ''' so a new instance leaves the Shared positions as they were: 0 if no lookup ran yet, or
    ''' whatever the last call stored.
    ''' </summary>
    Public Sub New()
        ' "rs02" is the name this instance reports through the inherited S10classname. The same
        ' suffix appears in this class name and in S10_Slots_rs02, which Slot returns.
        MyBase.S10classname = "rs02"
    End Sub

    ''' <summary>
    ''' Resolves each slot name to a position through ic.IndexByName and stores it in the Shared
    ''' field of the same name. It must run before any property is used: a field it skips stays 0,
    ''' and its property would then address position 0 instead of its own slot. Because the fields
    ''' are Shared, a later call from another instance overwrites the positions for all instances
    ''' with what that instance's ic returns.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Worked example: if IndexByName("aufnr") yields 3, the aufnr property from then on reads
        ' and writes ic.StringByIndex(3), with no further name lookup per access.
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_vornr = ic.IndexByName("vornr")
        slotindex_aufpl = ic.IndexByName("aufpl")
        slotindex_aplzl = ic.IndexByName("aplzl")
        slotindex_arbid = ic.IndexByName("arbid")
        ' The lines here do not depend on each other. A new slot can be inserted anywhere in the
        ' list, as long as its field, this lookup and its property all use the same name.
        slotindex_fsavd = ic.IndexByName("fsavd")
        slotindex_fsavz = ic.IndexByName("fsavz")
        slotindex_ssedd = ic.IndexByName("ssedd")
        slotindex_ssedz = ic.IndexByName("ssedz")
        slotindex_ntanf = ic.IndexByName("ntanf")
        slotindex_ntanz = ic.IndexByName("ntanz")
        slotindex_ntend = ic.IndexByName("ntend")
        slotindex_ntenz = ic.IndexByName("ntenz")
        ' isdd and iedd are looked up the same way as their String partners isdz and iedz. A
        ' misspelt literal here would bind the Date property to whatever position IndexByName
        ' returns for that wrong name.
        slotindex_isdd = ic.IndexByName("isdd")
        slotindex_isdz = ic.IndexByName("isdz")
        slotindex_iedd = ic.IndexByName("iedd")
        slotindex_iedz = ic.IndexByName("iedz")
        slotindex_larnt = ic.IndexByName("larnt")
        slotindex_larntt = ic.IndexByName("larntt")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_auartt = ic.IndexByName("auartt")
        slotindex_equnr = ic.IndexByName("equnr")
        slotindex_eqktx = ic.IndexByName("eqktx")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_stras = ic.IndexByName("stras")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_kunn2 = ic.IndexByName("kunn2")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_name2 = ic.IndexByName("name2")
        slotindex_ltxa1 = ic.IndexByName("ltxa1")
        slotindex_rueck = ic.IndexByName("rueck")
        slotindex_rmzhl = ic.IndexByName("rmzhl")
        ' The string literal is the only link between the field and the slot name inside ic. The
        ' field name and literal are kept identical here, so a rename has to change both, plus the
        ' property.
        slotindex_statlist = ic.IndexByName("statlist")
        slotindex_parnr = ic.IndexByName("parnr")
        slotindex_apname1 = ic.IndexByName("apname1")
        slotindex_apnamev = ic.IndexByName("apnamev")
        slotindex_aptelnr1 = ic.IndexByName("aptelnr1")
        slotindex_aptelnrm = ic.IndexByName("aptelnrm")
        slotindex_sernr = ic.IndexByName("sernr")
        slotindex_gwldt = ic.IndexByName("gwldt")
        slotindex_gwlen = ic.IndexByName("gwlen")
        slotindex_inbdt = ic.IndexByName("inbdt")
        slotindex_tplnr = ic.IndexByName("tplnr")
        slotindex_pltxt = ic.IndexByName("pltxt")
        slotindex_ktext = ic.IndexByName("ktext")
        slotindex_longtext = ic.IndexByName("longtext")
        slotindex_longtextv = ic.IndexByName("longtextv")
        slotindex_objnrk = ic.IndexByName("objnrk")
        slotindex_objnrv = ic.IndexByName("objnrv")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_aedat = ic.IndexByName("aedat")
        slotindex_newappstat = ic.IndexByName("newappstat")
        slotindex_sysstatlist = ic.IndexByName("sysstatlist")
        slotindex_appstatlist = ic.IndexByName("appstatlist")
        slotindex_sysstattxtlist = ic.IndexByName("sysstattxtlist")
        slotindex_appstattxtlist = ic.IndexByName("appstattxtlist")
        ' color1, color2 and hatchcolor are looked up like the String slots. The Integer typing
        ' comes only from the properties that use IntegerByIndex.
        slotindex_color1 = ic.IndexByName("color1")
        slotindex_color2 = ic.IndexByName("color2")
        slotindex_hatchcolor = ic.IndexByName("hatchcolor")
        slotindex_isreadonly = ic.IndexByName("isreadonly")
        slotindex_suppress = ic.IndexByName("suppress")
        slotindex_suppress_in_list = ic.IndexByName("suppress_in_list")
        ' eventtype, like every other name here, is resolved once per call of this method, not per
        ' access. A slot that ic later renames would keep the old cached position until this
        ' method runs again.
        slotindex_eventtype = ic.IndexByName("eventtype")
        slotindex_date1out = ic.IndexByName("date1out")
        slotindex_time1out = ic.IndexByName("time1out")
        slotindex_date2out = ic.IndexByName("date2out")
        slotindex_time2out = ic.IndexByName("time2out")
        slotindex_kunnr_out = ic.IndexByName("kunnr_out")
        slotindex_kunn2_out = ic.IndexByName("kunn2_out")
        slotindex_aufnr_out = ic.IndexByName("aufnr_out")
        slotindex_equnr_out = ic.IndexByName("equnr_out")
        slotindex_sernr_out = ic.IndexByName("sernr_out")
        slotindex_eqktx_pdf_out = ic.IndexByName("eqktx_pdf_out")
        slotindex_components_html = ic.IndexByName("components_html")
        slotindex_statlist_html = ic.IndexByName("statlist_html")
        slotindex_userstatcategory = ic.IndexByName("userstatcategory")
        ' components resolves to the position that the components property passes to
        ' FolderByIndex, so the name must refer to a slot that FolderByIndex can serve.
        slotindex_components = ic.IndexByName("components")
        slotindex_display_button_accept = ic.IndexByName("display_button_accept")
        slotindex_display_button_confirm = ic.IndexByName("display_button_confirm")
        slotindex_display_button_complete = ic.IndexByName("display_button_complete")
        slotindex_display_button_sparepart = ic.IndexByName("display_button_sparepart")
        slotindex_display_button_newkunnr = ic.IndexByName("display_button_newkunnr")
        slotindex_display_button_newequnr = ic.IndexByName("display_button_newequnr")
        slotindex_display_button_newsernr = ic.IndexByName("display_button_newsernr")
        slotindex_customeraddress = ic.IndexByName("customeraddress")
        slotindex_status_icon = ic.IndexByName("status_icon")
        slotindex_new_confirmation = ic.IndexByName("new_confirmation")
        slotindex_new_additionalservices = ic.IndexByName("new_additionalservices")
        slotindex_confirmations = ic.IndexByName("confirmations")
        slotindex_allconfirmations = ic.IndexByName("allconfirmations")
        slotindex_confirmation_report_html = ic.IndexByName("confirmation_report_html")
        slotindex_new_movement = ic.IndexByName("new_movement")
        slotindex_new_equipmentmeasurings = ic.IndexByName("new_equipmentmeasurings")
        slotindex_contn = ic.IndexByName("contn")
        slotindex_contn_pdf_out = ic.IndexByName("contn_pdf_out")
        slotindex_dropdown_contn = ic.IndexByName("dropdown_contn")
        slotindex_contacts_input = ic.IndexByName("contacts_input")
        slotindex_contacts_output = ic.IndexByName("contacts_output")
        ' serviceorder_pdf is a String slot; this method only finds its position and does not
        ' produce or read any document content.
        slotindex_serviceorder_pdf = ic.IndexByName("serviceorder_pdf")
        slotindex_tbmot = ic.IndexByName("tbmot")
        slotindex_bemot = ic.IndexByName("bemot")
        slotindex_dropdown_bemot = ic.IndexByName("dropdown_bemot")
        slotindex_dropdown_meins = ic.IndexByName("dropdown_meins")
        slotindex_all_meins = ic.IndexByName("all_meins")
        slotindex_learr = ic.IndexByName("learr")
        slotindex_dropdown_learr = ic.IndexByName("dropdown_learr")
        slotindex_longtextoperation = ic.IndexByName("longtextoperation")
        slotindex_dropdown_lgort = ic.IndexByName("dropdown_lgort")
        slotindex_user_fullname = ic.IndexByName("user_fullname")
        slotindex_pdf_language = ic.IndexByName("pdf_language")
        slotindex_signature = ic.IndexByName("signature")
        slotindex_signature_html = ic.IndexByName("signature_html")
        slotindex_signature_person = ic.IndexByName("signature_person")
        slotindex_html_longtext = ic.IndexByName("html_longtext")
        slotindex_longtextoperation_pdf = ic.IndexByName("longtextoperation_pdf")
        slotindex_date_text = ic.IndexByName("date_text")
        ' The three changelevel lookups feed Integer properties. If one of these lines were
        ' dropped, that property would read position 0 through IntegerByIndex instead.
        slotindex_confirmation_changelevel = ic.IndexByName("confirmation_changelevel")
        slotindex_changelevel = ic.IndexByName("changelevel")
        slotindex_rapport_changelevel = ic.IndexByName("rapport_changelevel")
        slotindex_attachments = ic.IndexByName("attachments")
        slotindex_material_searchtext = ic.IndexByName("material_searchtext")
        slotindex_material_searchtype = ic.IndexByName("material_searchtype")
        slotindex_material_searchset = ic.IndexByName("material_searchset")
        slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
        slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
        slotindex_allmard = ic.IndexByName("allmard")
        slotindex_allmsku = ic.IndexByName("allmsku")
        slotindex_materialsearch2 = ic.IndexByName("materialsearch2")
        ' rfc_input and rfc_output resolve to two distinct folder positions, so input and output
        ' collections stay apart as long as IndexByName returns different positions for the two
        ' names.
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")

        ' If this line were omitted, slotindex_rfcmessages would stay 0 while the others were set,
        ' and rfcmessages would hand back the folder at position 0.
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")


    End Sub

    ''' <summary>
    ''' The getter returns by assigning to the property name, which VB treats as the return value.
    ''' Both directions use slotindex_aufnr, and the value lives wherever StringByIndex keeps it,
    ''' not in this object.
    ''' </summary>
    Public Property aufnr As String
        Get
            'Datatype is : system.string
            aufnr = ic.StringByIndex( slotindex_aufnr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aufnr) = value
        End Set
    End Property

    ''' <summary>
    ''' vornr follows the same pattern: no validation or trimming happens here, so whatever String
    ''' is assigned is passed unchanged to StringByIndex.
    ''' </summary>
    Public Property vornr As String
        Get
            'Datatype is : system.string
            vornr = ic.StringByIndex( slotindex_vornr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_vornr) = value
        End Set
    End Property

    Public Property aufpl As String
        Get
            'Datatype is : system.string
            aufpl = ic.StringByIndex( slotindex_aufpl)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aufpl) = value
        End Set
    End Property

    Public Property aplzl As String
        Get
            'Datatype is : system.string
            aplzl = ic.StringByIndex( slotindex_aplzl)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aplzl) = value
        End Set
    End Property

    Public Property arbid As String
        Get
            'Datatype is : system.string
            arbid = ic.StringByIndex( slotindex_arbid)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_arbid) = value
        End Set
    End Property

    ''' <summary>
    ''' The first Date-typed property, using DateByIndex in both directions. Its companion fsavz
    ''' stays a String, so a caller needing both values has to read both properties and combine them
    ''' itself.
    ''' </summary>
    Public Property fsavd As Date
        Get
            'Datatype is : system.date
            fsavd = ic.DateByIndex( slotindex_fsavd)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_fsavd) = value
        End Set
    End Property

    ''' <summary>
    ''' fsavz is a plain String slot. Assigning it does not touch fsavd, because the two use
    ''' separate positions and separate accessors.
    ''' </summary>
    Public Property fsavz As String
        Get
            'Datatype is : system.string
            fsavz = ic.StringByIndex( slotindex_fsavz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_fsavz) = value
        End Set
    End Property

    Public Property ssedd As Date
        Get
            'Datatype is : system.date
            ssedd = ic.DateByIndex( slotindex_ssedd)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_ssedd) = value
        End Set
    End Property

    Public Property ssedz As String
        Get
            'Datatype is : system.string
            ssedz = ic.StringByIndex( slotindex_ssedz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ssedz) = value
        End Set
    End Property

    ''' <summary>
    ''' ntanf uses DateByIndex like fsavd. A caller holding text must convert it to Date before
    ''' assigning, since this property accepts only Date.
    ''' </summary>
    Public Property ntanf As Date
        Get
            'Datatype is : system.date
            ntanf = ic.DateByIndex( slotindex_ntanf)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_ntanf) = value
        End Set
    End Property

    Public Property ntanz As String
        Get
            'Datatype is : system.string
            ntanz = ic.StringByIndex( slotindex_ntanz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ntanz) = value
        End Set
    End Property

    Public Property ntend As Date
        Get
            'Datatype is : system.date
            ntend = ic.DateByIndex( slotindex_ntend)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_ntend) = value
        End Set
    End Property

    ''' <summary>
    ''' ntenz is the String partner of ntend and is read and written on its own.
    ''' </summary>
    Public Property ntenz As String
        Get
            'Datatype is : system.string
            ntenz = ic.StringByIndex( slotindex_ntenz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ntenz) = value
        End Set
    End Property

    Public Property isdd As Date
        Get
            'Datatype is : system.date
            isdd = ic.DateByIndex( slotindex_isdd)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_isdd) = value
        End Set
    End Property

    Public Property isdz As String
        Get
            'Datatype is : system.string
            isdz = ic.StringByIndex( slotindex_isdz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_isdz) = value
        End Set
    End Property

    ''' <summary>
    ''' iedd is another Date slot. Reading it before anything was written returns whatever
    ''' DateByIndex gives for an unset slot; this class adds no default of its own.
    ''' </summary>
    Public Property iedd As Date
        Get
            'Datatype is : system.date
            iedd = ic.DateByIndex( slotindex_iedd)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_iedd) = value
        End Set
    End Property

    Public Property iedz As String
        Get
            'Datatype is : system.string
            iedz = ic.StringByIndex( slotindex_iedz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_iedz) = value
        End Set
    End Property

    Public Property larnt As String
        Get
            'Datatype is : system.string
            larnt = ic.StringByIndex( slotindex_larnt)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_larnt) = value
        End Set
    End Property

    ''' <summary>
    ''' larntt shares no state with larnt. Code that keeps the two consistent must assign each one
    ''' explicitly.
    ''' </summary>
    Public Property larntt As String
        Get
            'Datatype is : system.string
            larntt = ic.StringByIndex( slotindex_larntt)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_larntt) = value
        End Set
    End Property

    Public Property auart As String
        Get
            'Datatype is : system.string
            auart = ic.StringByIndex( slotindex_auart)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_auart) = value
        End Set
    End Property

    ''' <summary>
    ''' auartt is separate from auart in the same way, so changing auart leaves auartt as it was.
    ''' </summary>
    Public Property auartt As String
        Get
            'Datatype is : system.string
            auartt = ic.StringByIndex( slotindex_auartt)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_auartt) = value
        End Set
    End Property

    Public Property equnr As String
        Get
            'Datatype is : system.string
            equnr = ic.StringByIndex( slotindex_equnr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_equnr) = value
        End Set
    End Property

    Public Property eqktx As String
        Get
            'Datatype is : system.string
            eqktx = ic.StringByIndex( slotindex_eqktx)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_eqktx) = value
        End Set
    End Property

    ''' <summary>
    ''' kunnr is independent of kunnr_out further down. Setting kunnr does not refresh kunnr_out, so
    ''' any code that keeps them in step must write both.
    ''' </summary>
    Public Property kunnr As String
        Get
            'Datatype is : system.string
            kunnr = ic.StringByIndex( slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_kunnr) = value
        End Set
    End Property

    ''' <summary>
    ''' pstlz, stras and ort01 are read and written one by one. The customeraddress property is its
    ''' own slot and is not assembled from them in this class.
    ''' </summary>
    Public Property pstlz As String
        Get
            'Datatype is : system.string
            pstlz = ic.StringByIndex( slotindex_pstlz)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_pstlz) = value
        End Set
    End Property

    Public Property stras As String
        Get
            'Datatype is : system.string
            stras = ic.StringByIndex( slotindex_stras)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_stras) = value
        End Set
    End Property

    Public Property ort01 As String
        Get
            'Datatype is : system.string
            ort01 = ic.StringByIndex( slotindex_ort01)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ort01) = value
        End Set
    End Property

    Public Property telf1 As String
        Get
            'Datatype is : system.string
            telf1 = ic.StringByIndex( slotindex_telf1)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_telf1) = value
        End Set
    End Property

    Public Property kunn2 As String
        Get
            'Datatype is : system.string
            kunn2 = ic.StringByIndex( slotindex_kunn2)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_kunn2) = value
        End Set
    End Property

    ''' <summary>
    ''' name1 and name2 are two separate String slots with no concatenation or fallback between them
    ''' here.
    ''' </summary>
    Public Property name1 As String
        Get
            'Datatype is : system.string
            name1 = ic.StringByIndex( slotindex_name1)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_name1) = value
        End Set
    End Property

    Public Property name2 As String
        Get
            'Datatype is : system.string
            name2 = ic.StringByIndex( slotindex_name2)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_name2) = value
        End Set
    End Property

    Public Property ltxa1 As String
        Get
            'Datatype is : system.string
            ltxa1 = ic.StringByIndex( slotindex_ltxa1)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ltxa1) = value
        End Set
    End Property

    ''' <summary>
    ''' rueck and rmzhl are plain String slots. Even if a caller treats their content as numbers,
    ''' this class keeps them as text.
    ''' </summary>
    Public Property rueck As String
        Get
            'Datatype is : system.string
            rueck = ic.StringByIndex( slotindex_rueck)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_rueck) = value
        End Set
    End Property

    Public Property rmzhl As String
        Get
            'Datatype is : system.string
            rmzhl = ic.StringByIndex( slotindex_rmzhl)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_rmzhl) = value
        End Set
    End Property

    ''' <summary>
    ''' statlist is independent of statlist_html; writing new status text here does not regenerate
    ''' the HTML slot.
    ''' </summary>
    Public Property statlist As String
        Get
            'Datatype is : system.string
            statlist = ic.StringByIndex( slotindex_statlist)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_statlist) = value
        End Set
    End Property

    Public Property parnr As String
        Get
            'Datatype is : system.string
            parnr = ic.StringByIndex( slotindex_parnr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_parnr) = value
        End Set
    End Property

    Public Property apname1 As String
        Get
            'Datatype is : system.string
            apname1 = ic.StringByIndex( slotindex_apname1)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_apname1) = value
        End Set
    End Property

    Public Property apnamev As String
        Get
            'Datatype is : system.string
            apnamev = ic.StringByIndex( slotindex_apnamev)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_apnamev) = value
        End Set
    End Property

    Public Property aptelnr1 As String
        Get
            'Datatype is : system.string
            aptelnr1 = ic.StringByIndex( slotindex_aptelnr1)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aptelnr1) = value
        End Set
    End Property

    Public Property aptelnrm As String
        Get
            'Datatype is : system.string
            aptelnrm = ic.StringByIndex( slotindex_aptelnrm)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aptelnrm) = value
        End Set
    End Property

    Public Property sernr As String
        Get
            'Datatype is : system.string
            sernr = ic.StringByIndex( slotindex_sernr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_sernr) = value
        End Set
    End Property

    ''' <summary>
    ''' gwldt and gwlen are both Date slots. No ordering between them is enforced, so gwlen may be
    ''' set earlier than gwldt without any error from this class.
    ''' </summary>
    Public Property gwldt As Date
        Get
            'Datatype is : system.date
            gwldt = ic.DateByIndex( slotindex_gwldt)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_gwldt) = value
        End Set
    End Property

    Public Property gwlen As Date
        Get
            'Datatype is : system.date
            gwlen = ic.DateByIndex( slotindex_gwlen)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_gwlen) = value
        End Set
    End Property

    ''' <summary>
    ''' inbdt is a Date slot like gwldt, read and written directly through DateByIndex.
    ''' </summary>
    Public Property inbdt As Date
        Get
            'Datatype is : system.date
            inbdt = ic.DateByIndex( slotindex_inbdt)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_inbdt) = value
        End Set
    End Property

    Public Property tplnr As String
        Get
            'Datatype is : system.string
            tplnr = ic.StringByIndex( slotindex_tplnr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_tplnr) = value
        End Set
    End Property

    Public Property pltxt As String
        Get
            'Datatype is : system.string
            pltxt = ic.StringByIndex( slotindex_pltxt)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_pltxt) = value
        End Set
    End Property

    Public Property ktext As String
        Get
            'Datatype is : system.string
            ktext = ic.StringByIndex( slotindex_ktext)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_ktext) = value
        End Set
    End Property

    ''' <summary>
    ''' longtext and longtextv are separate String slots, and html_longtext and longtextoperation
    ''' further down are separate again. This class performs no conversion between them.
    ''' </summary>
    Public Property longtext As String
        Get
            'Datatype is : system.string
            longtext = ic.StringByIndex( slotindex_longtext)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_longtext) = value
        End Set
    End Property

    Public Property longtextv As String
        Get
            'Datatype is : system.string
            longtextv = ic.StringByIndex( slotindex_longtextv)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_longtextv) = value
        End Set
    End Property

    Public Property objnrk As String
        Get
            'Datatype is : system.string
            objnrk = ic.StringByIndex( slotindex_objnrk)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_objnrk) = value
        End Set
    End Property

    Public Property objnrv As String
        Get
            'Datatype is : system.string
            objnrv = ic.StringByIndex( slotindex_objnrv)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_objnrv) = value
        End Set
    End Property

    ''' <summary>
    ''' erdat is served as Date. Whether the slot behind it accepts writes is up to DateByIndex; the
    ''' setter here does not refuse any value.
    ''' </summary>
    Public Property erdat As Date
        Get
            'Datatype is : system.date
            erdat = ic.DateByIndex( slotindex_erdat)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_erdat) = value
        End Set
    End Property

    Public Property aedat As Date
        Get
            'Datatype is : system.date
            aedat = ic.DateByIndex( slotindex_aedat)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_aedat) = value
        End Set
    End Property

    ''' <summary>
    ''' newappstat is a String slot independent of appstatlist. Setting it does not append to or
    ''' change the list.
    ''' </summary>
    Public Property newappstat As String
        Get
            'Datatype is : system.string
            newappstat = ic.StringByIndex( slotindex_newappstat)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_newappstat) = value
        End Set
    End Property

    Public Property sysstatlist As String
        Get
            'Datatype is : system.string
            sysstatlist = ic.StringByIndex( slotindex_sysstatlist)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_sysstatlist) = value
        End Set
    End Property

    Public Property appstatlist As String
        Get
            'Datatype is : system.string
            appstatlist = ic.StringByIndex( slotindex_appstatlist)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_appstatlist) = value
        End Set
    End Property

    Public Property sysstattxtlist As String
        Get
            'Datatype is : system.string
            sysstattxtlist = ic.StringByIndex( slotindex_sysstattxtlist)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_sysstattxtlist) = value
        End Set
    End Property

    Public Property appstattxtlist As String
        Get
            'Datatype is : system.string
            appstattxtlist = ic.StringByIndex( slotindex_appstattxtlist)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_appstattxtlist) = value
        End Set
    End Property

    ''' <summary>
    ''' color1 goes through IntegerByIndex. Any Integer, including negatives, is passed on as given,
    ''' because this class does not clamp or validate it.
    ''' </summary>
    Public Property color1 As Integer
        Get
            'Datatype is : system.Integer
            color1 = ic.IntegerByIndex( slotindex_color1)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_color1) = value
        End Set
    End Property

    Public Property color2 As Integer
        Get
            'Datatype is : system.Integer
            color2 = ic.IntegerByIndex( slotindex_color2)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_color2) = value
        End Set
    End Property

    Public Property hatchcolor As Integer
        Get
            'Datatype is : system.Integer
            hatchcolor = ic.IntegerByIndex( slotindex_hatchcolor)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_hatchcolor) = value
        End Set
    End Property

    ''' <summary>
    ''' isreadonly is only stored and returned. No setter in this class checks it, so writes to
    ''' other properties still reach ic while it is True.
    ''' </summary>
    Public Property isreadonly As Boolean
        Get
            'Datatype is : system.boolean
            isreadonly = ic.BooleanByIndex( slotindex_isreadonly)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_isreadonly) = value
        End Set
    End Property

    ''' <summary>
    ''' suppress and suppress_in_list are two independent Boolean slots, so setting one never
    ''' implies the other.
    ''' </summary>
    Public Property suppress As Boolean
        Get
            'Datatype is : system.boolean
            suppress = ic.BooleanByIndex( slotindex_suppress)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_suppress) = value
        End Set
    End Property

    Public Property suppress_in_list As Boolean
        Get
            'Datatype is : system.boolean
            suppress_in_list = ic.BooleanByIndex( slotindex_suppress_in_list)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_suppress_in_list) = value
        End Set
    End Property

    Public Property eventtype As String
        Get
            'Datatype is : system.string
            eventtype = ic.StringByIndex( slotindex_eventtype)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_eventtype) = value
        End Set
    End Property

    ''' <summary>
    ''' date1out is a Date slot, while its partner time1out just below is a String.
    ''' </summary>
    Public Property date1out As Date
        Get
            'Datatype is : system.date
            date1out = ic.DateByIndex( slotindex_date1out)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_date1out) = value
        End Set
    End Property

    Public Property time1out As String
        Get
            'Datatype is : system.string
            time1out = ic.StringByIndex( slotindex_time1out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_time1out) = value
        End Set
    End Property

    Public Property date2out As Date
        Get
            'Datatype is : system.date
            date2out = ic.DateByIndex( slotindex_date2out)
        End Get
        Set(ByVal value As Date)
            'Datatype is : system.date
            ic.DateByIndex( slotindex_date2out) = value
        End Set
    End Property

    Public Property time2out As String
        Get
            'Datatype is : system.string
            time2out = ic.StringByIndex( slotindex_time2out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_time2out) = value
        End Set
    End Property

    ''' <summary>
    ''' kunnr_out is a separate String slot from kunnr; see kunnr for why both must be set when they
    ''' should match.
    ''' </summary>
    Public Property kunnr_out As String
        Get
            'Datatype is : system.string
            kunnr_out = ic.StringByIndex( slotindex_kunnr_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_kunnr_out) = value
        End Set
    End Property

    Public Property kunn2_out As String
        Get
            'Datatype is : system.string
            kunn2_out = ic.StringByIndex( slotindex_kunn2_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_kunn2_out) = value
        End Set
    End Property

    Public Property aufnr_out As String
        Get
            'Datatype is : system.string
            aufnr_out = ic.StringByIndex( slotindex_aufnr_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_aufnr_out) = value
        End Set
    End Property

    Public Property equnr_out As String
        Get
            'Datatype is : system.string
            equnr_out = ic.StringByIndex( slotindex_equnr_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_equnr_out) = value
        End Set
    End Property

    Public Property sernr_out As String
        Get
            'Datatype is : system.string
            sernr_out = ic.StringByIndex( slotindex_sernr_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_sernr_out) = value
        End Set
    End Property

    ''' <summary>
    ''' eqktx_pdf_out is independent of eqktx, so the two can hold different text for the same
    ''' record.
    ''' </summary>
    Public Property eqktx_pdf_out As String
        Get
            'Datatype is : system.string
            eqktx_pdf_out = ic.StringByIndex( slotindex_eqktx_pdf_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_eqktx_pdf_out) = value
        End Set
    End Property

    ''' <summary>
    ''' components_html is a String slot. It is not rebuilt from the components folder by this
    ''' class, so it reflects only what was last assigned.
    ''' </summary>
    Public Property components_html As String
        Get
            'Datatype is : system.string
            components_html = ic.StringByIndex( slotindex_components_html)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_components_html) = value
        End Set
    End Property

    Public Property statlist_html As String
        Get
            'Datatype is : system.string
            statlist_html = ic.StringByIndex( slotindex_statlist_html)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_statlist_html) = value
        End Set
    End Property

    Public Property userstatcategory As String
        Get
            'Datatype is : system.string
            userstatcategory = ic.StringByIndex( slotindex_userstatcategory)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_userstatcategory) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, with no setter, so the folder in this slot cannot be replaced through this class;
    ''' callers work with whatever FolderByIndex returns. The lookup by position happens again on
    ''' each access, and nothing is cached here.
    ''' </summary>
    Public ReadOnly Property components As NormeLor.Folder
        Get
            ' Returns with Return instead of assigning to the property name as the typed getters
            ' do. In VB both forms yield the same result.
            Return ic.FolderByIndex( slotindex_components)
        End Get
    End Property

    ''' <summary>
    ''' The display_button_ flags are plain Boolean slots. This class never computes them from
    ''' statlist or other fields, so a caller must set each one.
    ''' </summary>
    Public Property display_button_accept As Boolean
        Get
            'Datatype is : system.boolean
            display_button_accept = ic.BooleanByIndex( slotindex_display_button_accept)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_accept) = value
        End Set
    End Property

    Public Property display_button_confirm As Boolean
        Get
            'Datatype is : system.boolean
            display_button_confirm = ic.BooleanByIndex( slotindex_display_button_confirm)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_confirm) = value
        End Set
    End Property

    Public Property display_button_complete As Boolean
        Get
            'Datatype is : system.boolean
            display_button_complete = ic.BooleanByIndex( slotindex_display_button_complete)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_complete) = value
        End Set
    End Property

    Public Property display_button_sparepart As Boolean
        Get
            'Datatype is : system.boolean
            display_button_sparepart = ic.BooleanByIndex( slotindex_display_button_sparepart)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_sparepart) = value
        End Set
    End Property

    Public Property display_button_newkunnr As Boolean
        Get
            'Datatype is : system.boolean
            display_button_newkunnr = ic.BooleanByIndex( slotindex_display_button_newkunnr)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_newkunnr) = value
        End Set
    End Property

    Public Property display_button_newequnr As Boolean
        Get
            'Datatype is : system.boolean
            display_button_newequnr = ic.BooleanByIndex( slotindex_display_button_newequnr)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_newequnr) = value
        End Set
    End Property

    Public Property display_button_newsernr As Boolean
        Get
            'Datatype is : system.boolean
            display_button_newsernr = ic.BooleanByIndex( slotindex_display_button_newsernr)
        End Get
        Set(ByVal value As Boolean)
            'Datatype is : system.boolean
            ic.BooleanByIndex( slotindex_display_button_newsernr) = value
        End Set
    End Property

    ''' <summary>
    ''' customeraddress is stored as a single String slot, independent of pstlz, stras, ort01 and
    ''' telf1.
    ''' </summary>
    Public Property customeraddress As String
        Get
            'Datatype is : system.string
            customeraddress = ic.StringByIndex( slotindex_customeraddress)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_customeraddress) = value
        End Set
    End Property

    ''' <summary>
    ''' status_icon is a String slot with no link to the status lists in this class.
    ''' </summary>
    Public Property status_icon As String
        Get
            'Datatype is : system.string
            status_icon = ic.StringByIndex( slotindex_status_icon)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_status_icon) = value
        End Set
    End Property

    ''' <summary>
    ''' new_confirmation, like new_additionalservices below, is exposed only as a folder with no
    ''' setter.
    ''' </summary>
    Public ReadOnly Property new_confirmation As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_new_confirmation)
        End Get
    End Property

    Public ReadOnly Property new_additionalservices As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_new_additionalservices)
        End Get
    End Property

    Public ReadOnly Property confirmations As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_confirmations)
        End Get
    End Property

    ''' <summary>
    ''' allconfirmations is a different folder slot from confirmations, so items added through one
    ''' do not appear in the other by way of this class.
    ''' </summary>
    Public ReadOnly Property allconfirmations As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_allconfirmations)
        End Get
    End Property

    ''' <summary>
    ''' confirmation_report_html is a String slot, not produced from the confirmation folders here.
    ''' </summary>
    Public Property confirmation_report_html As String
        Get
            'Datatype is : system.string
            confirmation_report_html = ic.StringByIndex( slotindex_confirmation_report_html)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_confirmation_report_html) = value
        End Set
    End Property

    ''' <summary>
    ''' new_movement and new_equipmentmeasurings are read-only folder slots, reached again by
    ''' position on every access.
    ''' </summary>
    Public ReadOnly Property new_movement As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_new_movement)
        End Get
    End Property

    Public ReadOnly Property new_equipmentmeasurings As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_new_equipmentmeasurings)
        End Get
    End Property

    ''' <summary>
    ''' contn, contn_pdf_out and dropdown_contn are three independent String slots; this class does
    ''' not keep them in step.
    ''' </summary>
    Public Property contn As String
        Get
            'Datatype is : system.string
            contn = ic.StringByIndex( slotindex_contn)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_contn) = value
        End Set
    End Property

    Public Property contn_pdf_out As String
        Get
            'Datatype is : system.string
            contn_pdf_out = ic.StringByIndex( slotindex_contn_pdf_out)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_contn_pdf_out) = value
        End Set
    End Property

    Public Property dropdown_contn As String
        Get
            'Datatype is : system.string
            dropdown_contn = ic.StringByIndex( slotindex_dropdown_contn)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_dropdown_contn) = value
        End Set
    End Property

    ''' <summary>
    ''' contacts_input and contacts_output are separate folders, so this class never moves content
    ''' from the input folder to the output folder.
    ''' </summary>
    Public ReadOnly Property contacts_input As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_contacts_input)
        End Get
    End Property

    Public ReadOnly Property contacts_output As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_contacts_output)
        End Get
    End Property

    Public Property serviceorder_pdf As String
        Get
            'Datatype is : system.string
            serviceorder_pdf = ic.StringByIndex( slotindex_serviceorder_pdf)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_serviceorder_pdf) = value
        End Set
    End Property

    ''' <summary>
    ''' tbmot is a read-only folder, while the neighbouring bemot and dropdown_bemot are writable
    ''' String slots.
    ''' </summary>
    Public ReadOnly Property tbmot As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_tbmot)
        End Get
    End Property

    Public Property bemot As String
        Get
            'Datatype is : system.string
            bemot = ic.StringByIndex( slotindex_bemot)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_bemot) = value
        End Set
    End Property

    Public Property dropdown_bemot As String
        Get
            'Datatype is : system.string
            dropdown_bemot = ic.StringByIndex( slotindex_dropdown_bemot)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_dropdown_bemot) = value
        End Set
    End Property

    Public Property dropdown_meins As String
        Get
            'Datatype is : system.string
            dropdown_meins = ic.StringByIndex( slotindex_dropdown_meins)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_dropdown_meins) = value
        End Set
    End Property

    ''' <summary>
    ''' all_meins is a folder slot, while dropdown_meins above it is a String slot with its own
    ''' position.
    ''' </summary>
    Public ReadOnly Property all_meins As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_all_meins)
        End Get
    End Property

    Public Property learr As String
        Get
            'Datatype is : system.string
            learr = ic.StringByIndex( slotindex_learr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_learr) = value
        End Set
    End Property

    Public Property dropdown_learr As String
        Get
            'Datatype is : system.string
            dropdown_learr = ic.StringByIndex( slotindex_dropdown_learr)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_dropdown_learr) = value
        End Set
    End Property

    ''' <summary>
    ''' longtextoperation and longtextoperation_pdf are different String slots; no formatting passes
    ''' from one to the other here.
    ''' </summary>
    Public Property longtextoperation As String
        Get
            'Datatype is : system.string
            longtextoperation = ic.StringByIndex( slotindex_longtextoperation)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_longtextoperation) = value
        End Set
    End Property

    Public Property dropdown_lgort As String
        Get
            'Datatype is : system.string
            dropdown_lgort = ic.StringByIndex( slotindex_dropdown_lgort)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_dropdown_lgort) = value
        End Set
    End Property

    Public Property user_fullname As String
        Get
            'Datatype is : system.string
            user_fullname = ic.StringByIndex( slotindex_user_fullname)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_user_fullname) = value
        End Set
    End Property

    ''' <summary>
    ''' pdf_language is a plain String slot. This class neither checks its content nor applies a
    ''' default.
    ''' </summary>
    Public Property pdf_language As String
        Get
            'Datatype is : system.string
            pdf_language = ic.StringByIndex( slotindex_pdf_language)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_pdf_language) = value
        End Set
    End Property

    ''' <summary>
    ''' signature, signature_html and signature_person are three independent String slots. Setting
    ''' signature does not fill the other two.
    ''' </summary>
    Public Property signature As String
        Get
            'Datatype is : system.string
            signature = ic.StringByIndex( slotindex_signature)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_signature) = value
        End Set
    End Property

    Public Property signature_html As String
        Get
            'Datatype is : system.string
            signature_html = ic.StringByIndex( slotindex_signature_html)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_signature_html) = value
        End Set
    End Property

    Public Property signature_person As String
        Get
            'Datatype is : system.string
            signature_person = ic.StringByIndex( slotindex_signature_person)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_signature_person) = value
        End Set
    End Property

    Public Property html_longtext As String
        Get
            'Datatype is : system.string
            html_longtext = ic.StringByIndex( slotindex_html_longtext)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_html_longtext) = value
        End Set
    End Property

    Public Property longtextoperation_pdf As String
        Get
            'Datatype is : system.string
            longtextoperation_pdf = ic.StringByIndex( slotindex_longtextoperation_pdf)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_longtextoperation_pdf) = value
        End Set
    End Property

    Public Property date_text As String
        Get
            'Datatype is : system.string
            date_text = ic.StringByIndex( slotindex_date_text)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_date_text) = value
        End Set
    End Property

    ''' <summary>
    ''' confirmation_changelevel is an Integer slot with no increment logic here. Raising it from 4
    ''' to 5 takes a read and then a write, for example confirmation_changelevel =
    ''' confirmation_changelevel + 1, which makes two separate IntegerByIndex calls.
    ''' </summary>
    Public Property confirmation_changelevel As Integer
        Get
            'Datatype is : system.Integer
            confirmation_changelevel = ic.IntegerByIndex( slotindex_confirmation_changelevel)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_confirmation_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' changelevel behaves the same way. Incrementing from Integer.MaxValue would raise
    ''' OverflowException unless the project turns off integer overflow checks.
    ''' </summary>
    Public Property changelevel As Integer
        Get
            'Datatype is : system.Integer
            changelevel = ic.IntegerByIndex( slotindex_changelevel)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_changelevel) = value
        End Set
    End Property

    Public Property rapport_changelevel As Integer
        Get
            'Datatype is : system.Integer
            rapport_changelevel = ic.IntegerByIndex( slotindex_rapport_changelevel)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_rapport_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' attachments is a read-only folder slot; items are managed through the returned folder, not
    ''' through this class.
    ''' </summary>
    Public ReadOnly Property attachments As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_attachments)
        End Get
    End Property

    ''' <summary>
    ''' material_searchtext, material_searchtype, material_searchset and material_searchcomment are
    ''' independent String slots that this class does not validate against each other.
    ''' </summary>
    Public Property material_searchtext As String
        Get
            'Datatype is : system.string
            material_searchtext = ic.StringByIndex( slotindex_material_searchtext)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_material_searchtext) = value
        End Set
    End Property

    Public Property material_searchtype As String
        Get
            'Datatype is : system.string
            material_searchtype = ic.StringByIndex( slotindex_material_searchtype)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_material_searchtype) = value
        End Set
    End Property

    Public Property material_searchset As String
        Get
            'Datatype is : system.string
            material_searchset = ic.StringByIndex( slotindex_material_searchset)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_material_searchset) = value
        End Set
    End Property

    Public Property material_searchcomment As String
        Get
            'Datatype is : system.string
            material_searchcomment = ic.StringByIndex( slotindex_material_searchcomment)
        End Get
        Set(ByVal value As String)
            'Datatype is : system.string
            ic.StringByIndex( slotindex_material_searchcomment) = value
        End Set
    End Property

    ''' <summary>
    ''' materialsearch_updatelevel is an Integer slot. Like the changelevel properties, it changes
    ''' only when a caller writes a new value.
    ''' </summary>
    Public Property materialsearch_updatelevel As Integer
        Get
            'Datatype is : system.Integer
            materialsearch_updatelevel = ic.IntegerByIndex( slotindex_materialsearch_updatelevel)
        End Get
        Set(ByVal value As Integer)
            'Datatype is : system.Integer
            ic.IntegerByIndex( slotindex_materialsearch_updatelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' allmard, allmsku and materialsearch2 are read-only folder slots, looked up again on every
    ''' access.
    ''' </summary>
    Public ReadOnly Property allmard As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_allmard)
        End Get
    End Property

    Public ReadOnly Property allmsku As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_allmsku)
        End Get
    End Property

    Public ReadOnly Property materialsearch2 As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_materialsearch2)
        End Get
    End Property

    ''' <summary>
    ''' rfc_input and rfc_output are separate read-only folders; this class never copies between
    ''' them.
    ''' </summary>
    Public ReadOnly Property rfc_input As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_rfc_input)
        End Get
    End Property

    Public ReadOnly Property rfc_output As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_rfc_output)
        End Get
    End Property

    ''' <summary>
    ''' rfcmessages is a read-only folder, resolved in Initialize_slotindex like the rest.
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Folder
        Get
            Return ic.FolderByIndex( slotindex_rfcmessages)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new S10_Slots_rs02 around the same ic on every call, so two calls give two distinct
    ''' objects. Code comparing them should compare their content rather than their references.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs02
        Return New S10_Slots_rs02(ic)
    End Function

End Class
