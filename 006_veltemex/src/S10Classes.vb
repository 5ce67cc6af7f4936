''' <summary>
''' Gives typed, index-based access to the named slots of NormeLor objects that hold customer
''' hierarchy and customer inquiry data. S10_Slots_customerhierarchy wraps a SmaragdObject and
''' returns the raw Slot for each field, looking it up by an index kept in shared fields of
''' S10_customerhierarchy. S10_customerinquiry keeps one shared index per slot name and fills all of
''' them in Initialize_slotindex by asking its ic object for each name. After that, every property
''' reads or writes through the cached index using the accessor that matches the field's type:
''' string, date, boolean, integer, object or folder. Because the index fields are shared Integers
''' that start at 0, Initialize_slotindex must run before any property is used, or every property
''' addresses slot 0. Slot() wraps the same ic in a slot view, so typed values and raw slots refer
''' to one underlying object.
''' </summary>
Public Class S10_Slots_customerhierarchy
    ''' <summary>
    ''' The constructor stores the caller's reference here, so every Slot these properties return
    ''' belongs to that same object. Because the field is public, reassigning it later redirects all
    ''' following property reads to the new object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' A Nothing argument is stored unchanged and raises no error here. The first property read
    ''' then throws NullReferenceException, because SlotByIndex is called on it.
    ''' </summary>
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each property returns the Slot object itself, not its value, so callers read or change the
    ''' value through the slot. The index comes from S10_customerhierarchy's shared fields, which
    ''' must already hold the right positions for ic's layout when the property is read.
    ''' </summary>
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property hityp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hityp)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property vkorg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property datab As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_datab)
        End Get
    End Property
    Public ReadOnly Property datbi As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_datbi)
        End Get
    End Property
    Public ReadOnly Property hkunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hkunnr)
        End Get
    End Property
    Public ReadOnly Property hvkorg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hvkorg)
        End Get
    End Property
    Public ReadOnly Property hvtweg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hvtweg)
        End Get
    End Property
    Public ReadOnly Property hspart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hspart)
        End Get
    End Property
    Public ReadOnly Property grpno As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_grpno)
        End Get
    End Property
    Public ReadOnly Property bokre As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_bokre)
        End Get
    End Property
    Public ReadOnly Property prfre As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_prfre)
        End Get
    End Property
    Public ReadOnly Property hzuor As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_hzuor)
        End Get
    End Property
    Public ReadOnly Property customerhierarchy As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_customerhierarchy)
        End Get
    End Property
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property ort01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_ort01)
        End Get
    End Property
    Public ReadOnly Property pstlz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_pstlz)
        End Get
    End Property
    Public ReadOnly Property land1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_land1)
        End Get
    End Property
    Public ReadOnly Property ktokd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_ktokd)
        End Get
    End Property
    ''' <summary>
    ''' Adding a property to this class needs a matching shared index field in
    ''' S10_customerhierarchy, because each getter names that field directly and will not compile
    ''' without it.
    ''' </summary>
    Public ReadOnly Property nodedepth As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customerhierarchy.slotindex_nodedepth)
        End Get
    End Property
End Class
''' <summary>
''' Typed view over an inquiry object held in ic, which this class takes from NormeLor.Any. Each
''' property reads or writes exactly one slot through its cached index. No property here touches a
''' second slot.
''' </summary>
Public Class S10_customerinquiry
    Inherits NormeLor.Any
    Sub New()
        ' S10classname is inherited from NormeLor.Any; each new instance sets it to this fixed
        ' value.
        S10classname = "customerinquiry"
    End Sub

    ''' <summary>
    ''' Each field caches the position of one slot name. The fields are shared by all instances and
    ''' assigned only in Initialize_slotindex, and as Integers they start at 0. For example, if ic
    ''' reports vbeln at position 3, slotindex_vbeln becomes 3 and the vbeln property then reads and
    ''' writes slot 3 of any instance's ic.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_auarttext As Integer
    Friend Shared slotindex_bnddt As Integer
    Friend Shared slotindex_bnddt_month As Integer
    Friend Shared slotindex_dropdown_bnddt_month As Integer
    Friend Shared slotindex_wkunnr As Integer
    Friend Shared slotindex_wkunnrtext As Integer
    Friend Shared slotindex_bstkd As Integer
    Friend Shared slotindex_bsark As Integer
    Friend Shared slotindex_dropdown_bsark As Integer
    Friend Shared slotindex_inco1 As Integer
    Friend Shared slotindex_dropdown_inco1 As Integer
    Friend Shared slotindex_inco2 As Integer
    Friend Shared slotindex_zterm As Integer
    Friend Shared slotindex_dropdown_zterm As Integer
    Friend Shared slotindex_bstdk As Integer
    Friend Shared slotindex_bstdkymd As Integer
    Friend Shared slotindex_ihrez As Integer
    Friend Shared slotindex_ketdat As Integer
    Friend Shared slotindex_ketdatymd As Integer
    Friend Shared slotindex_prsdt As Integer
    Friend Shared slotindex_prsdtymd As Integer
    Friend Shared slotindex_autlf As Integer
    Friend Shared slotindex_vsbed As Integer
    Friend Shared slotindex_dropdown_vsbed As Integer
    Friend Shared slotindex_vsart As Integer
    Friend Shared slotindex_dropdown_vsart As Integer
    Friend Shared slotindex_contn As Integer
    Friend Shared slotindex_dropdown_contn As Integer
    Friend Shared slotindex_receiver As Integer
    Friend Shared slotindex_dropdown_receiver As Integer
    ''' <summary>
    ''' all_receivers sits beside receiver and dropdown_receiver but is a folder slot, reached with
    ''' FolderByIndex rather than StringByIndex.
    ''' </summary>
    Friend Shared slotindex_all_receivers As Integer
    Friend Shared slotindex_leads_userstatus As Integer
    Friend Shared slotindex_dropdown_leads_userstatus As Integer
    Friend Shared slotindex_all_leads_userstatus As Integer
    Friend Shared slotindex_leads_contact As Integer
    Friend Shared slotindex_dropdown_leads_contact As Integer
    Friend Shared slotindex_leads_stufe As Integer
    Friend Shared slotindex_leads_prodh As Integer
    Friend Shared slotindex_dropdown_leads_stufe As Integer
    Friend Shared slotindex_dropdown_leads_prodh As Integer
    Friend Shared slotindex_inquiry_partner As Integer
    Friend Shared slotindex_augru As Integer
    Friend Shared slotindex_dropdown_augru As Integer
    Friend Shared slotindex_dwerk As Integer
    Friend Shared slotindex_dropdown_dwerk As Integer
    Friend Shared slotindex_gwldt As Integer
    Friend Shared slotindex_gwldtymd As Integer
    Friend Shared slotindex_abgru As Integer
    Friend Shared slotindex_dropdown_abgru As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_poscount As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    Friend Shared slotindex_awahr As Integer
    Friend Shared slotindex_calling_screen As Integer
    Friend Shared slotindex_addon As Integer
    Friend Shared slotindex_positions As Integer
    Friend Shared slotindex_materialsearch As Integer
    Friend Shared slotindex_contacts_input As Integer
    Friend Shared slotindex_contacts_output As Integer
    Friend Shared slotindex_ddl As Integer
    Friend Shared slotindex_dwerk_input As Integer
    Friend Shared slotindex_dwerk_output As Integer
    Friend Shared slotindex_all_tvagt As Integer
    Friend Shared slotindex_all_t173t As Integer
    Friend Shared slotindex_all_t176t As Integer
    Friend Shared slotindex_all_tinct As Integer
    Friend Shared slotindex_all_tvzbt As Integer
    Friend Shared slotindex_all_t179 As Integer
    Friend Shared slotindex_all_t179t As Integer
    Friend Shared slotindex_texts As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_compmsg As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_mysapdialog As Integer

    ''' <summary>
    ''' Resolves every slot name to its index once, so the accessors below pass a number instead of
    ''' a name on each call. The method reads this instance's ic but writes shared fields. A later
    ''' call on another instance therefore overwrites the indexes for every instance, which gives
    ''' the same result only while each ic maps these names to the same positions. Whatever
    ''' IndexByName returns for a name is stored as is, with no check in this method.
    ''' </summary>
    Public Sub Initialize_slotindex()

        ' To add a property, declare its index field and add a line here with its exact slot name.
        ' A field left out of this list keeps 0, and its property then silently reads and writes
        ' slot 0.
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_auarttext = ic.IndexByName("auarttext")
        slotindex_bnddt = ic.IndexByName("bnddt")
        slotindex_bnddt_month = ic.IndexByName("bnddt_month")
        slotindex_dropdown_bnddt_month = ic.IndexByName("dropdown_bnddt_month")
        slotindex_wkunnr = ic.IndexByName("wkunnr")
        slotindex_wkunnrtext = ic.IndexByName("wkunnrtext")
        slotindex_bstkd = ic.IndexByName("bstkd")
        slotindex_bsark = ic.IndexByName("bsark")
        slotindex_dropdown_bsark = ic.IndexByName("dropdown_bsark")
        slotindex_inco1 = ic.IndexByName("inco1")
        slotindex_dropdown_inco1 = ic.IndexByName("dropdown_inco1")
        slotindex_inco2 = ic.IndexByName("inco2")
        slotindex_zterm = ic.IndexByName("zterm")
        slotindex_dropdown_zterm = ic.IndexByName("dropdown_zterm")
        slotindex_bstdk = ic.IndexByName("bstdk")
        slotindex_bstdkymd = ic.IndexByName("bstdkymd")
        slotindex_ihrez = ic.IndexByName("ihrez")
        slotindex_ketdat = ic.IndexByName("ketdat")
        slotindex_ketdatymd = ic.IndexByName("ketdatymd")
        slotindex_prsdt = ic.IndexByName("prsdt")
        slotindex_prsdtymd = ic.IndexByName("prsdtymd")
        slotindex_autlf = ic.IndexByName("autlf")
        slotindex_vsbed = ic.IndexByName("vsbed")
        slotindex_dropdown_vsbed = ic.IndexByName("dropdown_vsbed")
        slotindex_vsart = ic.IndexByName("vsart")
        slotindex_dropdown_vsart = ic.IndexByName("dropdown_vsart")
        slotindex_contn = ic.IndexByName("contn")
        slotindex_dropdown_contn = ic.IndexByName("dropdown_contn")
        slotindex_receiver = ic.IndexByName("receiver")
        slotindex_dropdown_receiver = ic.IndexByName("dropdown_receiver")
        slotindex_all_receivers = ic.IndexByName("all_receivers")
        slotindex_leads_userstatus = ic.IndexByName("leads_userstatus")
        slotindex_dropdown_leads_userstatus = ic.IndexByName("dropdown_leads_userstatus")
        slotindex_all_leads_userstatus = ic.IndexByName("all_leads_userstatus")
        slotindex_leads_contact = ic.IndexByName("leads_contact")
        slotindex_dropdown_leads_contact = ic.IndexByName("dropdown_leads_contact")
        slotindex_leads_stufe = ic.IndexByName("leads_stufe")
        slotindex_leads_prodh = ic.IndexByName("leads_prodh")
        slotindex_dropdown_leads_stufe = ic.IndexByName("dropdown_leads_stufe")
        slotindex_dropdown_leads_prodh = ic.IndexByName("dropdown_leads_prodh")
        slotindex_inquiry_partner = ic.IndexByName("inquiry_partner")
        slotindex_augru = ic.IndexByName("augru")
        slotindex_dropdown_augru = ic.IndexByName("dropdown_augru")
        slotindex_dwerk = ic.IndexByName("dwerk")
        slotindex_dropdown_dwerk = ic.IndexByName("dropdown_dwerk")
        slotindex_gwldt = ic.IndexByName("gwldt")
        slotindex_gwldtymd = ic.IndexByName("gwldtymd")
        slotindex_abgru = ic.IndexByName("abgru")
        slotindex_dropdown_abgru = ic.IndexByName("dropdown_abgru")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_poscount = ic.IndexByName("poscount")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_material_searchtext = ic.IndexByName("material_searchtext")
        slotindex_material_searchtype = ic.IndexByName("material_searchtype")
        slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
        slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
        slotindex_awahr = ic.IndexByName("awahr")
        slotindex_calling_screen = ic.IndexByName("calling_screen")
        slotindex_addon = ic.IndexByName("addon")
        slotindex_positions = ic.IndexByName("positions")
        slotindex_materialsearch = ic.IndexByName("materialsearch")
        slotindex_contacts_input = ic.IndexByName("contacts_input")
        slotindex_contacts_output = ic.IndexByName("contacts_output")
        slotindex_ddl = ic.IndexByName("ddl")
        slotindex_dwerk_input = ic.IndexByName("dwerk_input")
        slotindex_dwerk_output = ic.IndexByName("dwerk_output")
        slotindex_all_tvagt = ic.IndexByName("all_tvagt")
        slotindex_all_t173t = ic.IndexByName("all_t173t")
        slotindex_all_t176t = ic.IndexByName("all_t176t")
        slotindex_all_tinct = ic.IndexByName("all_tinct")
        slotindex_all_tvzbt = ic.IndexByName("all_tvzbt")
        slotindex_all_t179 = ic.IndexByName("all_t179")
        slotindex_all_t179t = ic.IndexByName("all_t179t")
        slotindex_texts = ic.IndexByName("texts")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_compmsg = ic.IndexByName("compmsg")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        ' Each assignment here is independent of the others, so the order of these lines does not
        ' change the result.
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")
    End Sub

    ''' <summary>
    ''' The getter and setter use the same cached index, so a value written through vbeln is the
    ''' value its getter reads back from that slot of ic.
    ''' </summary>
    Public Property vbeln() As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    Public Property auarttext() As String
        Get
            Return ic.StringByIndex(slotindex_auarttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auarttext) = value
        End Set
    End Property
    ''' <summary>
    ''' bnddt is held as a DateTime in its own slot, while bnddt_month and dropdown_bnddt_month are
    ''' separate string slots. Setting this property does not change either of them, so keeping the
    ''' three consistent is the caller's job.
    ''' </summary>
    Public Property bnddt() As DateTime
        Get
            Return ic.DateByIndex(slotindex_bnddt)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_bnddt) = value
        End Set
    End Property
    Public Property bnddt_month() As String
        Get
            Return ic.StringByIndex(slotindex_bnddt_month)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bnddt_month) = value
        End Set
    End Property
    Public Property dropdown_bnddt_month() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_bnddt_month)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_bnddt_month) = value
        End Set
    End Property
    ''' <summary>
    ''' wkunnr and wkunnrtext are two independent string slots. Setting wkunnr leaves wkunnrtext
    ''' with whatever it held before.
    ''' </summary>
    Public Property wkunnr() As String
        Get
            Return ic.StringByIndex(slotindex_wkunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wkunnr) = value
        End Set
    End Property
    Public Property wkunnrtext() As String
        Get
            Return ic.StringByIndex(slotindex_wkunnrtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wkunnrtext) = value
        End Set
    End Property
    Public Property bstkd() As String
        Get
            Return ic.StringByIndex(slotindex_bstkd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd) = value
        End Set
    End Property
    Public Property bsark() As String
        Get
            Return ic.StringByIndex(slotindex_bsark)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bsark) = value
        End Set
    End Property
    ''' <summary>
    ''' Each dropdown slot sits beside the value it goes with, for example dropdown_bsark beside
    ''' bsark, but has its own index. Writing one therefore never updates the other, and the same
    ''' holds for every dropdown_ pair in this class.
    ''' </summary>
    Public Property dropdown_bsark() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_bsark)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_bsark) = value
        End Set
    End Property
    ''' <summary>
    ''' inco1 and inco2 are separate string slots with no link in this class. Setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Public Property inco1() As String
        Get
            Return ic.StringByIndex(slotindex_inco1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inco1) = value
        End Set
    End Property
    Public Property dropdown_inco1() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_inco1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_inco1) = value
        End Set
    End Property
    Public Property inco2() As String
        Get
            Return ic.StringByIndex(slotindex_inco2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inco2) = value
        End Set
    End Property
    Public Property zterm() As String
        Get
            Return ic.StringByIndex(slotindex_zterm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_zterm) = value
        End Set
    End Property
    Public Property dropdown_zterm() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_zterm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_zterm) = value
        End Set
    End Property
    ''' <summary>
    ''' bstdk and bstdkymd are two slots, a DateTime and a String, and neither setter writes the
    ''' other. After bstdk is set, bstdkymd still holds its earlier text until it is set too. The
    ''' same holds for the pairs ketdat/ketdatymd, prsdt/prsdtymd and gwldt/gwldtymd.
    ''' </summary>
    Public Property bstdk() As DateTime
        Get
            Return ic.DateByIndex(slotindex_bstdk)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_bstdk) = value
        End Set
    End Property
    Public Property bstdkymd() As String
        Get
            Return ic.StringByIndex(slotindex_bstdkymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstdkymd) = value
        End Set
    End Property
    Public Property ihrez() As String
        Get
            Return ic.StringByIndex(slotindex_ihrez)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ihrez) = value
        End Set
    End Property
    Public Property ketdat() As DateTime
        Get
            Return ic.DateByIndex(slotindex_ketdat)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_ketdat) = value
        End Set
    End Property
    Public Property ketdatymd() As String
        Get
            Return ic.StringByIndex(slotindex_ketdatymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ketdatymd) = value
        End Set
    End Property
    Public Property prsdt() As DateTime
        Get
            Return ic.DateByIndex(slotindex_prsdt)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_prsdt) = value
        End Set
    End Property
    Public Property prsdtymd() As String
        Get
            Return ic.StringByIndex(slotindex_prsdtymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_prsdtymd) = value
        End Set
    End Property
    ''' <summary>
    ''' autlf is the only Boolean slot in this class and is the only property that goes through
    ''' BooleanByIndex.
    ''' </summary>
    Public Property autlf() As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_autlf)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_autlf) = value
        End Set
    End Property
    Public Property vsbed() As String
        Get
            Return ic.StringByIndex(slotindex_vsbed)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vsbed) = value
        End Set
    End Property
    Public Property dropdown_vsbed() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_vsbed)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_vsbed) = value
        End Set
    End Property
    Public Property vsart() As String
        Get
            Return ic.StringByIndex(slotindex_vsart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vsart) = value
        End Set
    End Property
    Public Property dropdown_vsart() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_vsart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_vsart) = value
        End Set
    End Property
    Public Property contn() As String
        Get
            Return ic.StringByIndex(slotindex_contn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_contn) = value
        End Set
    End Property
    Public Property dropdown_contn() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_contn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_contn) = value
        End Set
    End Property
    ''' <summary>
    ''' receiver holds a single string and all_receivers is a folder. This class does not check that
    ''' the chosen receiver appears in that folder.
    ''' </summary>
    Public Property receiver() As String
        Get
            Return ic.StringByIndex(slotindex_receiver)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_receiver) = value
        End Set
    End Property
    Public Property dropdown_receiver() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_receiver)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_receiver) = value
        End Set
    End Property
    ''' <summary>
    ''' This property is read-only, so callers cannot replace the folder through it and can only
    ''' work with the Folder that FolderByIndex returns. The same holds for every Folder property
    ''' below, none of which has a setter.
    ''' </summary>
    Public ReadOnly Property all_receivers() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_receivers)
        End Get
    End Property
    ''' <summary>
    ''' leads_userstatus is a plain string, and the all_leads_userstatus folder further down is a
    ''' separate slot. Setting the string neither looks it up in that folder nor adds it there.
    ''' </summary>
    Public Property leads_userstatus() As String
        Get
            Return ic.StringByIndex(slotindex_leads_userstatus)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_leads_userstatus) = value
        End Set
    End Property
    Public Property dropdown_leads_userstatus() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_leads_userstatus)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_leads_userstatus) = value
        End Set
    End Property
    Public ReadOnly Property all_leads_userstatus() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_leads_userstatus)
        End Get
    End Property
    Public Property leads_contact() As String
        Get
            Return ic.StringByIndex(slotindex_leads_contact)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_leads_contact) = value
        End Set
    End Property
    Public Property dropdown_leads_contact() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_leads_contact)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_leads_contact) = value
        End Set
    End Property
    Public Property leads_stufe() As String
        Get
            Return ic.StringByIndex(slotindex_leads_stufe)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_leads_stufe) = value
        End Set
    End Property
    Public Property leads_prodh() As String
        Get
            Return ic.StringByIndex(slotindex_leads_prodh)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_leads_prodh) = value
        End Set
    End Property
    Public Property dropdown_leads_stufe() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_leads_stufe)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_leads_stufe) = value
        End Set
    End Property
    Public Property dropdown_leads_prodh() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_leads_prodh)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_leads_prodh) = value
        End Set
    End Property
    ''' <summary>
    ''' Object slots go through ObjectByIndex in both directions. The getter returns its result as
    ''' inquirypartner, and the setter passes the given value, Nothing included, straight to
    ''' ObjectByIndex.
    ''' </summary>
    Public Property inquiry_partner() As inquirypartner
        Get
            Return ic.ObjectByIndex(slotindex_inquiry_partner)
        End Get
        Set(ByVal value As inquirypartner)
            ic.ObjectByIndex(slotindex_inquiry_partner) = value
        End Set
    End Property
    Public Property augru() As String
        Get
            Return ic.StringByIndex(slotindex_augru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_augru) = value
        End Set
    End Property
    Public Property dropdown_augru() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_augru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_augru) = value
        End Set
    End Property
    ''' <summary>
    ''' dwerk is a single string, while dwerk_input and dwerk_output further down are folder slots
    ''' of their own. Writing dwerk does not touch those folders.
    ''' </summary>
    Public Property dwerk() As String
        Get
            Return ic.StringByIndex(slotindex_dwerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dwerk) = value
        End Set
    End Property
    Public Property dropdown_dwerk() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_dwerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_dwerk) = value
        End Set
    End Property
    Public Property gwldt() As DateTime
        Get
            Return ic.DateByIndex(slotindex_gwldt)
        End Get
        Set(ByVal value As DateTime)
            ic.DateByIndex(slotindex_gwldt) = value
        End Set
    End Property
    Public Property gwldtymd() As String
        Get
            Return ic.StringByIndex(slotindex_gwldtymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_gwldtymd) = value
        End Set
    End Property
    Public Property abgru() As String
        Get
            Return ic.StringByIndex(slotindex_abgru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_abgru) = value
        End Set
    End Property
    Public Property dropdown_abgru() As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_abgru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_abgru) = value
        End Set
    End Property
    ''' <summary>
    ''' auart and the auarttext slot near the top of the class are independent. Setting auart does
    ''' not fill in auarttext.
    ''' </summary>
    Public Property auart() As String
        Get
            Return ic.StringByIndex(slotindex_auart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property
    ''' <summary>
    ''' poscount is an Integer slot kept apart from the positions folder. Nothing in this class
    ''' counts the folder's entries, so the two agree only if the caller keeps them in step.
    ''' </summary>
    Public Property poscount() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_poscount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_poscount) = value
        End Set
    End Property
    ''' <summary>
    ''' netwr is stored as a String, not a number, so any arithmetic on it needs a conversion by the
    ''' caller, and its text format is whatever was last written. The currency in waerk is a
    ''' separate slot and is not combined with it here.
    ''' </summary>
    Public Property netwr() As String
        Get
            Return ic.StringByIndex(slotindex_netwr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_netwr) = value
        End Set
    End Property
    Public Property waerk() As String
        Get
            Return ic.StringByIndex(slotindex_waerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property
    Public Property material_searchtext() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtext) = value
        End Set
    End Property
    Public Property material_searchtype() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtype) = value
        End Set
    End Property
    Public Property material_searchcomment() As String
        Get
            Return ic.StringByIndex(slotindex_material_searchcomment)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchcomment) = value
        End Set
    End Property
    ''' <summary>
    ''' materialsearch_updatelevel is a plain Integer slot. This class never changes it on its own,
    ''' so any increasing or comparing of levels happens in the calling code.
    ''' </summary>
    Public Property materialsearch_updatelevel() As Integer
        Get
            Return ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
        End Set
    End Property
    Public Property awahr() As String
        Get
            Return ic.StringByIndex(slotindex_awahr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_awahr) = value
        End Set
    End Property
    Public Property calling_screen() As String
        Get
            Return ic.StringByIndex(slotindex_calling_screen)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_calling_screen) = value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any NormeLor.Any object; no narrower type is enforced here.
    ''' </summary>
    Public Property addon() As NormeLor.Any
        Get
            ' The getter returns whatever the slot holds, typed only as NormeLor.Any. A caller
            ' that needs a more specific type must check the object before casting it.
            Return ic.ObjectByIndex(slotindex_addon)
        End Get
        Set(ByVal value As NormeLor.Any)
            ic.ObjectByIndex(slotindex_addon) = value
        End Set
    End Property
    ''' <summary>
    ''' The positions folder is returned as ObjectByIndex's sibling call FolderByIndex gives it.
    ''' Adding or removing entries happens on that folder, not through this class.
    ''' </summary>
    Public ReadOnly Property positions() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_positions)
        End Get
    End Property
    Public ReadOnly Property materialsearch() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_materialsearch)
        End Get
    End Property
    Public ReadOnly Property contacts_input() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_contacts_input)
        End Get
    End Property
    Public ReadOnly Property contacts_output() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_contacts_output)
        End Get
    End Property
    Public ReadOnly Property ddl() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_ddl)
        End Get
    End Property
    Public ReadOnly Property dwerk_input() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_dwerk_input)
        End Get
    End Property
    Public ReadOnly Property dwerk_output() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_dwerk_output)
        End Get
    End Property
    ''' <summary>
    ''' Each all_ folder exposes one list slot of ic. This class only hands the folders out and
    ''' never fills or clears them.
    ''' </summary>
    Public ReadOnly Property all_tvagt() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvagt)
        End Get
    End Property
    Public ReadOnly Property all_t173t() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_t173t)
        End Get
    End Property
    Public ReadOnly Property all_t176t() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_t176t)
        End Get
    End Property
    Public ReadOnly Property all_tinct() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tinct)
        End Get
    End Property
    Public ReadOnly Property all_tvzbt() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_tvzbt)
        End Get
    End Property
    Public ReadOnly Property all_t179() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_t179)
        End Get
    End Property
    Public ReadOnly Property all_t179t() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_all_t179t)
        End Get
    End Property
    Public ReadOnly Property texts() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_texts)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input and rfc_output are separate folder slots. Nothing here copies data from one to the
    ''' other, so filling the output is left to the code that uses these folders.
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
    Public ReadOnly Property compmsg() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_compmsg)
        End Get
    End Property
    Public ReadOnly Property rfcmessages() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' Like inquiry_partner, the getter returns ObjectByIndex's result as the declared sapdialog
    ''' type. The setter passes the value to ObjectByIndex unchanged.
    ''' </summary>
    Public Property mysapdialog() As sapdialog
        Get
            Return ic.ObjectByIndex(slotindex_mysapdialog)
        End Get
        Set(ByVal value As sapdialog)
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_customerinquiry over this instance's ic, so the raw slots
    ''' it exposes belong to the same object these properties read and write. Because New runs on
    ''' every call, two results compared by reference are never equal, even though they wrap the
    ''' same ic.
    ''' </summary>
    Public Function [Slot]() As S10_Slots_customerinquiry
        Return New S10_Slots_customerinquiry(ic)
    End Function
End Class
