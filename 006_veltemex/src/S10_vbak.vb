' Gives typed access to the slots of a NormeLor object of class vbak and, for user objects, to the
' slot handles themselves. S10_vbak keeps one Shared index per slot, which Initialize_slotindex
' fills by name. Each property then reads or writes MyBase.ic at that index through StringByIndex,
' DateByIndex, IntegerByIndex, ObjectByIndex or FolderByIndex. Slot() passes the same ic to an
' S10_Slots_vbak, while S10_Slots_user takes its positions from Shared fields on S10_user. Because
' the indexes are Shared and start at 0, Initialize_slotindex must run before any property is
' used, and Option Strict Off spares the object-typed getters an explicit cast.
Option Strict Off
Option Explicit On

''' <summary>
''' Typed view over an NormeLor object of class "vbak". Every property reads or writes one slot of
''' MyBase.ic by a precomputed index, and the class holds no instance fields of its own. Two
''' wrappers over the same ic therefore see the same values.
''' </summary>
Public Class S10_vbak
            Inherits NormeLor.Any
    ''' <summary>
    ''' Every index field is Shared, so one set of positions serves all S10_vbak instances. Each
    ''' starts at 0, the default for an Integer field, and holds a real position only after
    ''' Initialize_slotindex has run on some instance. Friend scope opens them to other code in the
    ''' same assembly.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer 
    Friend Shared slotindex_augru As Integer 
    Friend Shared slotindex_vsbed As Integer 
    Friend Shared slotindex_bstnk As Integer 
    Friend Shared slotindex_bsark As Integer 
    Friend Shared slotindex_ihrez As Integer 
    Friend Shared slotindex_bname As Integer 
    Friend Shared slotindex_auart As Integer 
    Friend Shared slotindex_awahr As Integer 
    Friend Shared slotindex_gueen As Integer 
    ''' <summary>
    ''' doctype, like most slots here, is held as a String. Only gueen (DateTime), changelevel
    ''' (Integer) and the object and folder slots further down use other accessors.
    ''' </summary>
    Friend Shared slotindex_doctype As Integer 
    Friend Shared slotindex_incoterms As Integer 
    Friend Shared slotindex_incoterms_text As Integer 
    Friend Shared slotindex_ch_on As Integer 
    Friend Shared slotindex_req_date_h As Integer  
    Friend Shared slotindex_comp_dlv As Integer  
    Friend Shared slotindex_ship_cond As Integer  
    Friend Shared slotindex_ref_1 As Integer  
    Friend Shared slotindex_prsdt As Integer 
    Friend Shared slotindex_vsart As Integer 
    Friend Shared slotindex_zterm As Integer 
    Friend Shared slotindex_gwldt As Integer 
    Friend Shared slotindex_bnddt As Integer 
    Friend Shared slotindex_bnddt_month_text As Integer 
    Friend Shared slotindex_islead As Integer 
    Friend Shared slotindex_changelevel As Integer 
    Friend Shared slotindex_awahr_out As Integer  
    Friend Shared slotindex_ordertype As Integer  
    Friend Shared slotindex_dropdown_ordertype As Integer  
    Friend Shared slotindex_change_allowed As Integer  
    Friend Shared slotindex_texts_html As Integer  
    ''' <summary>
    ''' The two rfc_ object slots and contract go through ObjectByIndex. rfc_input, rfc_output and
    ''' rfcmessages go through FolderByIndex, so the accessor must match how each slot is declared
    ''' in the class.
    ''' </summary>
    Friend Shared slotindex_rfc_salesorder As Integer  
    Friend Shared slotindex_rfc_orderdetails As Integer  
    Friend Shared slotindex_rfc_input As Integer  
    Friend Shared slotindex_rfc_output As Integer  
    Friend Shared slotindex_rfcmessages As Integer  
    Friend Shared slotindex_contract As Integer  
    Friend Shared slotindex_orderaddon1 As Integer  
    Friend Shared slotindex_orderaddon2 As Integer  
    Friend Shared slotindex_orderaddon3 As Integer  
    Friend Shared slotindex_offeraddon1 As Integer  
    Friend Shared slotindex_offeraddon2 As Integer  
    Friend Shared slotindex_offeraddon3 As Integer  
    Friend Shared slotindex_inquiryaddon1 As Integer  
    Friend Shared slotindex_inquiryaddon2 As Integer  
    Friend Shared slotindex_inquiryaddon3 As Integer  
    Friend Shared slotindex_orderbuttons1 As Integer  
    Friend Shared slotindex_orderbuttons2 As Integer  
    Friend Shared slotindex_offerbuttons1 As Integer  
    Friend Shared slotindex_offerbuttons2 As Integer  
    Friend Shared slotindex_inquirybuttons1 As Integer  
    Friend Shared slotindex_inquirybuttons2 As Integer  
    ''' <summary>
    ''' mys10cis is the last slot looked up. A new slot needs a field here, a line in
    ''' Initialize_slotindex and a property, or its property reads slot 0.
    ''' </summary>
    Friend Shared slotindex_mys10cis As Integer  
    ''' <summary>
    ''' Sets S10classname to "vbak" right after the base constructor. It does not fill the slot
    ''' indexes, so that stays a separate call the owner of the object has to make.
    ''' </summary>
    Public Sub New()
       MyBase.New()
        MyBase.S10classname = "vbak"
    End Sub

    ''' <summary>
    ''' Resolves each slot position by name on this instance's ic and stores it in the Shared
    ''' fields, so one call serves every S10_vbak created later. It assumes every vbak object lays
    ''' out its slots the same way as the one used here. Calling it again from another instance
    ''' overwrites the indexes for all instances at once. Each field is set independently, so the
    ''' order of the lookups has no effect.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' IndexByName runs once per slot here rather than in each getter, so every later property
        ' access is a plain indexed read with no name lookup.
        slotindex_vbeln = MyBase.ic.IndexByName("vbeln")
        slotindex_augru = MyBase.ic.IndexByName("augru")
        slotindex_vsbed = MyBase.ic.IndexByName("vsbed")
        slotindex_bstnk = MyBase.ic.IndexByName("bstnk")
        slotindex_bsark = MyBase.ic.IndexByName("bsark")
        slotindex_ihrez = MyBase.ic.IndexByName("ihrez")
        slotindex_bname = MyBase.ic.IndexByName("bname")
        slotindex_auart = MyBase.ic.IndexByName("auart")
        slotindex_awahr = MyBase.ic.IndexByName("awahr")
        slotindex_gueen = MyBase.ic.IndexByName("gueen")
        slotindex_doctype = MyBase.ic.IndexByName("doctype")
        slotindex_incoterms = MyBase.ic.IndexByName("incoterms")
        slotindex_incoterms_text = MyBase.ic.IndexByName("incoterms_text")
        slotindex_ch_on = MyBase.ic.IndexByName("ch_on")
        slotindex_req_date_h = MyBase.ic.IndexByName("req_date_h")
        slotindex_comp_dlv = MyBase.ic.IndexByName("comp_dlv")
        slotindex_ship_cond = MyBase.ic.IndexByName("ship_cond")
        slotindex_ref_1 = MyBase.ic.IndexByName("ref_1")
        slotindex_prsdt = MyBase.ic.IndexByName("prsdt")
        slotindex_vsart = MyBase.ic.IndexByName("vsart")
        slotindex_zterm = MyBase.ic.IndexByName("zterm")
        slotindex_gwldt = MyBase.ic.IndexByName("gwldt")
        slotindex_bnddt = MyBase.ic.IndexByName("bnddt")
        slotindex_bnddt_month_text = MyBase.ic.IndexByName("bnddt_month_text")
        slotindex_islead = MyBase.ic.IndexByName("islead")
        slotindex_changelevel = MyBase.ic.IndexByName("changelevel")
        slotindex_awahr_out = MyBase.ic.IndexByName("awahr_out")
        slotindex_ordertype = MyBase.ic.IndexByName("ordertype")
        slotindex_dropdown_ordertype = MyBase.ic.IndexByName("dropdown_ordertype")
        slotindex_change_allowed = MyBase.ic.IndexByName("change_allowed")
        slotindex_texts_html = MyBase.ic.IndexByName("texts_html")
        slotindex_rfc_salesorder = MyBase.ic.IndexByName("rfc_salesorder")
        slotindex_rfc_orderdetails = MyBase.ic.IndexByName("rfc_orderdetails")
        slotindex_rfc_input = MyBase.ic.IndexByName("rfc_input")
        slotindex_rfc_output = MyBase.ic.IndexByName("rfc_output")
        slotindex_rfcmessages = MyBase.ic.IndexByName("rfcmessages")
        slotindex_contract = MyBase.ic.IndexByName("contract")
        slotindex_orderaddon1 = MyBase.ic.IndexByName("orderaddon1")
        slotindex_orderaddon2 = MyBase.ic.IndexByName("orderaddon2")
        slotindex_orderaddon3 = MyBase.ic.IndexByName("orderaddon3")
        slotindex_offeraddon1 = MyBase.ic.IndexByName("offeraddon1")
        slotindex_offeraddon2 = MyBase.ic.IndexByName("offeraddon2")
        slotindex_offeraddon3 = MyBase.ic.IndexByName("offeraddon3")
        slotindex_inquiryaddon1 = MyBase.ic.IndexByName("inquiryaddon1")
        slotindex_inquiryaddon2 = MyBase.ic.IndexByName("inquiryaddon2")
        slotindex_inquiryaddon3 = MyBase.ic.IndexByName("inquiryaddon3")
        slotindex_orderbuttons1 = MyBase.ic.IndexByName("orderbuttons1")
        slotindex_orderbuttons2 = MyBase.ic.IndexByName("orderbuttons2")
        slotindex_offerbuttons1 = MyBase.ic.IndexByName("offerbuttons1")
        slotindex_offerbuttons2 = MyBase.ic.IndexByName("offerbuttons2")
        slotindex_inquirybuttons1 = MyBase.ic.IndexByName("inquirybuttons1")
        slotindex_inquirybuttons2 = MyBase.ic.IndexByName("inquirybuttons2")
        slotindex_mys10cis = MyBase.ic.IndexByName("mys10cis")
    End Sub

    ''' <summary>
    ''' Getters return by assigning to the property's own name, which VB treats as the return value.
    ''' Nothing is cached, so each read goes to ic and sees its current contents.
    ''' </summary>
    Public Property vbeln() As String
        Get
            vbeln = MyBase.ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal Value As String)
            ' The value goes to StringByIndex unchanged, with no trimming or check for an empty
            ' string or Nothing. What ic does with such values is decided there.
            MyBase.ic.StringByIndex(slotindex_vbeln) = Value
        End Set
    End Property

    ''' <summary>
    ''' augru and the string properties that follow all use the same pattern: one field, one
    ''' StringByIndex read and one write. Changing a slot's type means changing the accessor in both
    ''' the getter and the setter.
    ''' </summary>
    Public Property augru() as String
        Get
            augru = MyBase.ic.StringByIndex(slotindex_augru)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_augru) = value
        End Set
    End Property

    Public Property vsbed() as String
        Get
            vsbed = MyBase.ic.StringByIndex(slotindex_vsbed)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_vsbed) = value
        End Set
    End Property

    Public Property bstnk() as String
        Get
            bstnk = MyBase.ic.StringByIndex(slotindex_bstnk)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_bstnk) = value
        End Set
    End Property

    Public Property bsark() as String
        Get
            bsark = MyBase.ic.StringByIndex(slotindex_bsark)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_bsark) = value
        End Set
    End Property

    Public Property ihrez() as String
        Get
            ihrez = MyBase.ic.StringByIndex(slotindex_ihrez)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_ihrez) = value
        End Set
    End Property

    Public Property bname() as String
        Get
            bname = MyBase.ic.StringByIndex(slotindex_bname)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_bname) = value
        End Set
    End Property

    Public Property auart() as String
        Get
            auart = MyBase.ic.StringByIndex(slotindex_auart)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property

    Public Property awahr() as String
        Get
            awahr = MyBase.ic.StringByIndex(slotindex_awahr)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_awahr) = value
        End Set
    End Property

    ''' <summary>
    ''' gueen is the only slot read through DateByIndex. Since DateTime is a value type, the getter
    ''' never yields Nothing, and what an unset slot returns is up to DateByIndex.
    ''' </summary>
    Public Property gueen() as DateTime
        Get
            gueen = MyBase.ic.DateByIndex(slotindex_gueen)
        End Get
        Set (value as DateTime)
            MyBase.ic.DateByIndex(slotindex_gueen) = value
        End Set
    End Property

    Public Property doctype() as String
        Get
            doctype = MyBase.ic.StringByIndex(slotindex_doctype)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_doctype) = value
        End Set
    End Property

    Public Property incoterms() as String
        Get
            incoterms = MyBase.ic.StringByIndex(slotindex_incoterms)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_incoterms) = value
        End Set
    End Property

    ''' <summary>
    ''' incoterms_text has its own slot and is not derived from incoterms here. Setting one leaves
    ''' the other as it was, so a caller that changes incoterms must update the text itself.
    ''' </summary>
    Public Property incoterms_text() as String
        Get
            incoterms_text = MyBase.ic.StringByIndex(slotindex_incoterms_text)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_incoterms_text) = value
        End Set
    End Property

    Public Property ch_on() as String
        Get
            ch_on = MyBase.ic.StringByIndex(slotindex_ch_on)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_ch_on) = value
        End Set
    End Property

    Public Property req_date_h() as String
        Get
            req_date_h = MyBase.ic.StringByIndex(slotindex_req_date_h)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_req_date_h) = value
        End Set
    End Property

    Public Property comp_dlv() as String
        Get
            comp_dlv = MyBase.ic.StringByIndex(slotindex_comp_dlv)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_comp_dlv) = value
        End Set
    End Property

    Public Property ship_cond() as String
        Get
            ship_cond = MyBase.ic.StringByIndex(slotindex_ship_cond)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_ship_cond) = value
        End Set
    End Property

    Public Property ref_1() as String
        Get
            ref_1 = MyBase.ic.StringByIndex(slotindex_ref_1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_ref_1) = value
        End Set
    End Property

    ''' <summary>
    ''' prsdt, gwldt and bnddt go through StringByIndex, unlike gueen. No parsing or formatting
    ''' happens in this class, so the text keeps whatever form the writer stored.
    ''' </summary>
    Public Property prsdt() as String
        Get
            prsdt = MyBase.ic.StringByIndex(slotindex_prsdt)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_prsdt) = value
        End Set
    End Property

    Public Property vsart() as String
        Get
            vsart = MyBase.ic.StringByIndex(slotindex_vsart)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_vsart) = value
        End Set
    End Property

    Public Property zterm() as String
        Get
            zterm = MyBase.ic.StringByIndex(slotindex_zterm)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_zterm) = value
        End Set
    End Property

    Public Property gwldt() as String
        Get
            gwldt = MyBase.ic.StringByIndex(slotindex_gwldt)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_gwldt) = value
        End Set
    End Property

    Public Property bnddt() as String
        Get
            bnddt = MyBase.ic.StringByIndex(slotindex_bnddt)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_bnddt) = value
        End Set
    End Property

    ''' <summary>
    ''' bnddt_month_text is a separate slot and is not computed from bnddt here. Writing bnddt does
    ''' not refresh it.
    ''' </summary>
    Public Property bnddt_month_text() as String
        Get
            bnddt_month_text = MyBase.ic.StringByIndex(slotindex_bnddt_month_text)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_bnddt_month_text) = value
        End Set
    End Property

    Public Property islead() as String
        Get
            islead = MyBase.ic.StringByIndex(slotindex_islead)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_islead) = value
        End Set
    End Property

    ''' <summary>
    ''' changelevel goes through IntegerByIndex and is a 32-bit Integer. A caller that increments it
    ''' at 2147483647 gets an OverflowException unless integer overflow checks are turned off for
    ''' the project.
    ''' </summary>
    Public Property changelevel() as Integer
        Get
            changelevel = MyBase.ic.IntegerByIndex (slotindex_changelevel)
        End Get
        Set (value as Integer)
            MyBase.ic.IntegerByIndex (slotindex_changelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' awahr_out is kept apart from awahr, and nothing here converts between them. Each is read and
    ''' written only through its own index.
    ''' </summary>
    Public Property awahr_out() as String
        Get
            awahr_out = MyBase.ic.StringByIndex(slotindex_awahr_out)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_awahr_out) = value
        End Set
    End Property

    Public Property ordertype() as String
        Get
            ordertype = MyBase.ic.StringByIndex(slotindex_ordertype)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_ordertype) = value
        End Set
    End Property

    ''' <summary>
    ''' dropdown_ordertype and ordertype are independent slots. Setting one does not select or
    ''' validate anything in the other.
    ''' </summary>
    Public Property dropdown_ordertype() as String
        Get
            dropdown_ordertype = MyBase.ic.StringByIndex(slotindex_dropdown_ordertype)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_dropdown_ordertype) = value
        End Set
    End Property

    ''' <summary>
    ''' change_allowed is held as a String, not a Boolean, so callers compare its text. Option
    ''' Strict Off would also let them assign a Boolean, which VB then converts to its string form.
    ''' </summary>
    Public Property change_allowed() as String
        Get
            change_allowed = MyBase.ic.StringByIndex(slotindex_change_allowed)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_change_allowed) = value
        End Set
    End Property

    Public Property texts_html() as String
        Get
            texts_html = MyBase.ic.StringByIndex(slotindex_texts_html)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_texts_html) = value
        End Set
    End Property

    ''' <summary>
    ''' Under Option Strict Off the result of ObjectByIndex can be assigned to this typed property
    ''' without a cast. Any narrowing is checked at run time, so a slot holding an object of another
    ''' class fails on read, not on write.
    ''' </summary>
    Public Property rfc_salesorder() as rfc_bapi_salesorder_getstatus
        Get
            rfc_salesorder = MyBase.ic.ObjectByIndex (slotindex_rfc_salesorder)
        End Get
        Set (value as rfc_bapi_salesorder_getstatus)
            ' Stores the object given, including Nothing. A later read returns whatever
            ' ObjectByIndex keeps for the slot.
            MyBase.ic.ObjectByIndex (slotindex_rfc_salesorder) = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same object-slot pattern as rfc_salesorder, converted at run time to
    ''' rfc_bapisdorder_getdetailedlist.
    ''' </summary>
    Public Property rfc_orderdetails() as rfc_bapisdorder_getdetailedlist
        Get
            rfc_orderdetails = MyBase.ic.ObjectByIndex (slotindex_rfc_orderdetails)
        End Get
        Set (value as rfc_bapisdorder_getdetailedlist)
            MyBase.ic.ObjectByIndex (slotindex_rfc_orderdetails) = value
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly has no setter, so callers cannot swap the Folder in rfc_input. They work on the
    ''' Folder that FolderByIndex returns.
    ''' </summary>
    Public ReadOnly Property rfc_input() as NormeLor.Folder
        Get
            rfc_input = MyBase.ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property

    ''' <summary>
    ''' rfc_output is ReadOnly like rfc_input and exposes the Folder in its slot for callers to read
    ''' or fill.
    ''' </summary>
    Public ReadOnly Property rfc_output() as NormeLor.Folder
        Get
            rfc_output = MyBase.ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

    ''' <summary>
    ''' rfcmessages here is a Folder found through S10_vbak's own index. It is not the Slot of the
    ''' same name on S10_Slots_user, which uses S10_user's index.
    ''' </summary>
    Public ReadOnly Property rfcmessages() as NormeLor.Folder
        Get
            rfcmessages = MyBase.ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property

    ''' <summary>
    ''' The property shares its name with its type contract. Inside the getter, the bare name
    ''' contract refers to the property's return value, so the assignment sets what the getter
    ''' returns.
    ''' </summary>
    Public Property contract() as contract
        Get
            contract = MyBase.ic.ObjectByIndex (slotindex_contract)
        End Get
        Set (value as contract)
            MyBase.ic.ObjectByIndex (slotindex_contract) = value
        End Set
    End Property

    ''' <summary>
    ''' The three orderaddon slots are separate named properties, not an indexed list. A fourth
    ''' would need its own field, lookup and property.
    ''' </summary>
    Public Property orderaddon1() as String
        Get
            orderaddon1 = MyBase.ic.StringByIndex(slotindex_orderaddon1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_orderaddon1) = value
        End Set
    End Property

    Public Property orderaddon2() as String
        Get
            orderaddon2 = MyBase.ic.StringByIndex(slotindex_orderaddon2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_orderaddon2) = value
        End Set
    End Property

    Public Property orderaddon3() as String
        Get
            orderaddon3 = MyBase.ic.StringByIndex(slotindex_orderaddon3)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_orderaddon3) = value
        End Set
    End Property

    ''' <summary>
    ''' The offeraddon1 to offeraddon3 slots follow the same pattern as orderaddon, each a plain
    ''' string slot with its own index.
    ''' </summary>
    Public Property offeraddon1() as String
        Get
            offeraddon1 = MyBase.ic.StringByIndex(slotindex_offeraddon1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_offeraddon1) = value
        End Set
    End Property

    Public Property offeraddon2() as String
        Get
            offeraddon2 = MyBase.ic.StringByIndex(slotindex_offeraddon2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_offeraddon2) = value
        End Set
    End Property

    Public Property offeraddon3() as String
        Get
            offeraddon3 = MyBase.ic.StringByIndex(slotindex_offeraddon3)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_offeraddon3) = value
        End Set
    End Property

    ''' <summary>
    ''' The inquiryaddon slots mirror the order and offer groups, one index each and no shared
    ''' storage.
    ''' </summary>
    Public Property inquiryaddon1() as String
        Get
            inquiryaddon1 = MyBase.ic.StringByIndex(slotindex_inquiryaddon1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_inquiryaddon1) = value
        End Set
    End Property

    Public Property inquiryaddon2() as String
        Get
            inquiryaddon2 = MyBase.ic.StringByIndex(slotindex_inquiryaddon2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_inquiryaddon2) = value
        End Set
    End Property

    Public Property inquiryaddon3() as String
        Get
            inquiryaddon3 = MyBase.ic.StringByIndex(slotindex_inquiryaddon3)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_inquiryaddon3) = value
        End Set
    End Property

    ''' <summary>
    ''' orderbuttons1 and orderbuttons2 are two independent string slots. Nothing here keeps them in
    ''' step.
    ''' </summary>
    Public Property orderbuttons1() as String
        Get
            orderbuttons1 = MyBase.ic.StringByIndex(slotindex_orderbuttons1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_orderbuttons1) = value
        End Set
    End Property

    Public Property orderbuttons2() as String
        Get
            orderbuttons2 = MyBase.ic.StringByIndex(slotindex_orderbuttons2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_orderbuttons2) = value
        End Set
    End Property

    ''' <summary>
    ''' The offerbuttons slots work like orderbuttons, with plain string reads and writes at their
    ''' own positions.
    ''' </summary>
    Public Property offerbuttons1() as String
        Get
            offerbuttons1 = MyBase.ic.StringByIndex(slotindex_offerbuttons1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_offerbuttons1) = value
        End Set
    End Property

    Public Property offerbuttons2() as String
        Get
            offerbuttons2 = MyBase.ic.StringByIndex(slotindex_offerbuttons2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_offerbuttons2) = value
        End Set
    End Property

    ''' <summary>
    ''' inquirybuttons1 and inquirybuttons2 complete the button groups in the same form.
    ''' </summary>
    Public Property inquirybuttons1() as String
        Get
            inquirybuttons1 = MyBase.ic.StringByIndex(slotindex_inquirybuttons1)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_inquirybuttons1) = value
        End Set
    End Property

    Public Property inquirybuttons2() as String
        Get
            inquirybuttons2 = MyBase.ic.StringByIndex(slotindex_inquirybuttons2)
        End Get
        Set (value as String)
            MyBase.ic.StringByIndex(slotindex_inquirybuttons2) = value
        End Set
    End Property

    Public Property mys10cis() as veltemex
        Get
            ' Same run-time conversion as rfc_salesorder, here to the veltemex type.
            mys10cis = MyBase.ic.ObjectByIndex (slotindex_mys10cis)
        End Get
        Set (value as veltemex)
            ' The setter stores the veltemex reference in the object slot as given, including
            ' Nothing.
            MyBase.ic.ObjectByIndex (slotindex_mys10cis) = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new S10_Slots_vbak around the same ic on each call. Repeated calls give separate
    ''' wrappers over one object, and nothing is cached.
    ''' </summary>
    Public Function Slot() as S10_Slots_vbak
        Return New S10_Slots_vbak(MyBase.ic)
    End Function

End Class


''' <summary>
''' Exposes NormeLor.Slot objects of a user object rather than their values, for callers that need the
''' slot itself. Every position comes from a Shared field on S10_user, so those fields must already
''' be filled before any property here is read.
''' </summary>
Public Class S10_Slots_user
    ''' <summary>
    ''' Public field, Nothing until the constructor runs. Every property dereferences it, so a
    ''' wrapper built with Nothing throws NullReferenceException on its first property read.
    ''' Reassigning it points all properties at another object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject = Nothing
    ''' <summary>
    ''' Stores myic as given, without checking it.
    ''' </summary>
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each property calls SlotByIndex afresh on every read and keeps nothing, so the Slot returned
    ''' reflects ic and the S10_user index at that moment.
    ''' </summary>
    Public ReadOnly Property username() As NormeLor.Slot
        Get
            ' The index is read from S10_user when the property is read, not when the wrapper is
            ' built. A wrapper created before S10_user's indexes are filled still works once they
            ' are.
            username = ic.SlotByIndex(S10_user.slotindex_username)
        End Get
    End Property
    Public ReadOnly Property backgroundimage() As NormeLor.Slot
        Get
            backgroundimage = ic.SlotByIndex(S10_user.slotindex_backgroundimage)
        End Get
    End Property
    Public ReadOnly Property style() As NormeLor.Slot
        Get
            style = ic.SlotByIndex(S10_user.slotindex_style)
        End Get
    End Property
    Public ReadOnly Property audio_volume() As NormeLor.Slot
        Get
            audio_volume = ic.SlotByIndex(S10_user.slotindex_audio_volume)
        End Get
    End Property
    Public ReadOnly Property headericons() As NormeLor.Slot
        Get
            headericons = ic.SlotByIndex(S10_user.slotindex_headericons)
        End Get
    End Property
    Public ReadOnly Property phoneicon() As NormeLor.Slot
        Get
            phoneicon = ic.SlotByIndex(S10_user.slotindex_phoneicon)
        End Get
    End Property
    Public ReadOnly Property addoncontrol() As NormeLor.Slot
        Get
            addoncontrol = ic.SlotByIndex(S10_user.slotindex_addoncontrol)
        End Get
    End Property
    Public ReadOnly Property navigationmode() As NormeLor.Slot
        Get
            navigationmode = ic.SlotByIndex(S10_user.slotindex_navigationmode)
        End Get
    End Property
    Public ReadOnly Property filenamepdf() As NormeLor.Slot
        Get
            filenamepdf = ic.SlotByIndex(S10_user.slotindex_filenamepdf)
        End Get
    End Property
    Public ReadOnly Property pdf_kunnr() As NormeLor.Slot
        Get
            pdf_kunnr = ic.SlotByIndex(S10_user.slotindex_pdf_kunnr)
        End Get
    End Property
    Public ReadOnly Property pdf_jobid() As NormeLor.Slot
        Get
            pdf_jobid = ic.SlotByIndex(S10_user.slotindex_pdf_jobid)
        End Get
    End Property
    Public ReadOnly Property email() As NormeLor.Slot
        Get
            email = ic.SlotByIndex(S10_user.slotindex_email)
        End Get
    End Property
    Public ReadOnly Property usergroup() As NormeLor.Slot
        Get
            usergroup = ic.SlotByIndex(S10_user.slotindex_usergroup)
        End Get
    End Property
    Public ReadOnly Property usergrouplogon() As NormeLor.Slot
        Get
            usergrouplogon = ic.SlotByIndex(S10_user.slotindex_usergrouplogon)
        End Get
    End Property
    ''' <summary>
    ''' usersettings_input and usersettings_output are two separate slots with two indexes. This
    ''' class does not move data between them.
    ''' </summary>
    Public ReadOnly Property usersettings_input() As NormeLor.Slot
        Get
            usersettings_input = ic.SlotByIndex(S10_user.slotindex_usersettings_input)
        End Get
    End Property
    Public ReadOnly Property usersettings_output() As NormeLor.Slot
        Get
            usersettings_output = ic.SlotByIndex(S10_user.slotindex_usersettings_output)
        End Get
    End Property
    Public ReadOnly Property userlist_input() As NormeLor.Slot
        Get
            userlist_input = ic.SlotByIndex(S10_user.slotindex_userlist_input)
        End Get
    End Property
    Public ReadOnly Property userlist_output() As NormeLor.Slot
        Get
            userlist_output = ic.SlotByIndex(S10_user.slotindex_userlist_output)
        End Get
    End Property
    ''' <summary>
    ''' tickets and ticket are distinct slots despite the similar names, each reached through its
    ''' own S10_user field.
    ''' </summary>
    Public ReadOnly Property tickets() As NormeLor.Slot
        Get
            tickets = ic.SlotByIndex(S10_user.slotindex_tickets)
        End Get
    End Property
    Public ReadOnly Property ticket() As NormeLor.Slot
        Get
            ticket = ic.SlotByIndex(S10_user.slotindex_ticket)
        End Get
    End Property
    Public ReadOnly Property ticketusers() As NormeLor.Slot
        Get
            ticketusers = ic.SlotByIndex(S10_user.slotindex_ticketusers)
        End Get
    End Property
    ''' <summary>
    ''' ticketusers, ticketusers_view and ticketusers_view_sort each map to their own index. Handing
    ''' out one Slot gives no access to the others.
    ''' </summary>
    Public ReadOnly Property ticketusers_view() As NormeLor.Slot
        Get
            ticketusers_view = ic.SlotByIndex(S10_user.slotindex_ticketusers_view)
        End Get
    End Property
    Public ReadOnly Property ticketusers_view_sort() As NormeLor.Slot
        Get
            ticketusers_view_sort = ic.SlotByIndex(S10_user.slotindex_ticketusers_view_sort)
        End Get
    End Property
    Public ReadOnly Property dropdown_usergroup() As NormeLor.Slot
        Get
            dropdown_usergroup = ic.SlotByIndex(S10_user.slotindex_dropdown_usergroup)
        End Get
    End Property
    Public ReadOnly Property list_usergroup() As NormeLor.Slot
        Get
            list_usergroup = ic.SlotByIndex(S10_user.slotindex_list_usergroup)
        End Get
    End Property
    Public ReadOnly Property list_logoninterval() As NormeLor.Slot
        Get
            list_logoninterval = ic.SlotByIndex(S10_user.slotindex_list_logoninterval)
        End Get
    End Property
    Public ReadOnly Property ticketuser() As NormeLor.Slot
        Get
            ticketuser = ic.SlotByIndex(S10_user.slotindex_ticketuser)
        End Get
    End Property
    Public ReadOnly Property ticketevent() As NormeLor.Slot
        Get
            ticketevent = ic.SlotByIndex(S10_user.slotindex_ticketevent)
        End Get
    End Property
    Public ReadOnly Property ticketevents() As NormeLor.Slot
        Get
            ticketevents = ic.SlotByIndex(S10_user.slotindex_ticketevents)
        End Get
    End Property
    Public ReadOnly Property tickets_sort() As NormeLor.Slot
        Get
            tickets_sort = ic.SlotByIndex(S10_user.slotindex_tickets_sort)
        End Get
    End Property
    ''' <summary>
    ''' mycisconfig, like every property here, returns the Slot object, not its value. Reading the
    ''' value is left to the caller through that Slot.
    ''' </summary>
    Public ReadOnly Property mycisconfig() As NormeLor.Slot
        Get
            mycisconfig = ic.SlotByIndex(S10_user.slotindex_mycisconfig)
        End Get
    End Property
    Public ReadOnly Property administrators() As NormeLor.Slot
        Get
            administrators = ic.SlotByIndex(S10_user.slotindex_administrators)
        End Get
    End Property
    Public ReadOnly Property vkweg2vtwku() As NormeLor.Slot
        Get
            vkweg2vtwku = ic.SlotByIndex(S10_user.slotindex_vkweg2vtwku)
        End Get
    End Property
    Public ReadOnly Property spart2spaku() As NormeLor.Slot
        Get
            spart2spaku = ic.SlotByIndex(S10_user.slotindex_spart2spaku)
        End Get
    End Property
    Public ReadOnly Property htmlsystemmessages() As NormeLor.Slot
        Get
            htmlsystemmessages = ic.SlotByIndex(S10_user.slotindex_htmlsystemmessages)
        End Get
    End Property
    Public ReadOnly Property systemmessages_input() As NormeLor.Slot
        Get
            systemmessages_input = ic.SlotByIndex(S10_user.slotindex_systemmessages_input)
        End Get
    End Property
    Public ReadOnly Property systemmessages_output() As NormeLor.Slot
        Get
            systemmessages_output = ic.SlotByIndex(S10_user.slotindex_systemmessages_output)
        End Get
    End Property
    ''' <summary>
    ''' This rfcmessages returns a Slot through S10_user's index. It is unrelated to the Folder that
    ''' S10_vbak.rfcmessages returns, even though the names match.
    ''' </summary>
    Public ReadOnly Property rfcmessages() As NormeLor.Slot
        Get
            rfcmessages = ic.SlotByIndex(S10_user.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property htmlusermessages() As NormeLor.Slot
        Get
            htmlusermessages = ic.SlotByIndex(S10_user.slotindex_htmlusermessages)
        End Get
    End Property
    Public ReadOnly Property usermessages_input() As NormeLor.Slot
        Get
            usermessages_input = ic.SlotByIndex(S10_user.slotindex_usermessages_input)
        End Get
    End Property
    Public ReadOnly Property usermessages_output() As NormeLor.Slot
        Get
            usermessages_output = ic.SlotByIndex(S10_user.slotindex_usermessages_output)
        End Get
    End Property
    Public ReadOnly Property diagram_ticketusers_changelevel() As NormeLor.Slot
        Get
            diagram_ticketusers_changelevel = ic.SlotByIndex(S10_user.slotindex_diagram_ticketusers_changelevel)
        End Get
    End Property
    Public ReadOnly Property diagram_html() As NormeLor.Slot
        Get
            diagram_html = ic.SlotByIndex(S10_user.slotindex_diagram_html)
        End Get
    End Property
    ''' <summary>
    ''' The demoregister_ slots are six separate properties in the same form. A new one needs a
    ''' matching Shared index on S10_user.
    ''' </summary>
    Public ReadOnly Property demoregister_email() As NormeLor.Slot
        Get
            demoregister_email = ic.SlotByIndex(S10_user.slotindex_demoregister_email)
        End Get
    End Property
    Public ReadOnly Property demoregister_company() As NormeLor.Slot
        Get
            demoregister_company = ic.SlotByIndex(S10_user.slotindex_demoregister_company)
        End Get
    End Property
    Public ReadOnly Property demoregister_name() As NormeLor.Slot
        Get
            demoregister_name = ic.SlotByIndex(S10_user.slotindex_demoregister_name)
        End Get
    End Property
    Public ReadOnly Property demoregister_prename() As NormeLor.Slot
        Get
            demoregister_prename = ic.SlotByIndex(S10_user.slotindex_demoregister_prename)
        End Get
    End Property
    Public ReadOnly Property demoregister_phone() As NormeLor.Slot
        Get
            demoregister_phone = ic.SlotByIndex(S10_user.slotindex_demoregister_phone)
        End Get
    End Property
    Public ReadOnly Property demoregister_country() As NormeLor.Slot
        Get
            demoregister_country = ic.SlotByIndex(S10_user.slotindex_demoregister_country)
        End Get
    End Property
    ''' <summary>
    ''' vkorg, vtweg and spart are three independent slots, each resolved through its own Shared
    ''' field.
    ''' </summary>
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            vkorg = ic.SlotByIndex(S10_user.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            vtweg = ic.SlotByIndex(S10_user.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            spart = ic.SlotByIndex(S10_user.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property license_message() As NormeLor.Slot
        Get
            license_message = ic.SlotByIndex(S10_user.slotindex_license_message)
        End Get
    End Property
    ''' <summary>
    ''' rs_arbidlist is the last property. Like the others, it fails only at the SlotByIndex call if
    ''' ic is Nothing or the index is not valid for this object.
    ''' </summary>
    Public ReadOnly Property rs_arbidlist() As NormeLor.Slot
        Get
            rs_arbidlist = ic.SlotByIndex(S10_user.slotindex_rs_arbidlist)
        End Get
    End Property
End Class
