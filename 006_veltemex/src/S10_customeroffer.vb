''' <summary>
''' Typed wrapper over one screen object of the framework, reached through ic. Every property reads
''' and writes a slot by a cached integer index rather than by name, so no name lookup happens after
''' Initialize_slotindex has run.
''' </summary>
Public Class S10_customeroffer
    Inherits NormeLor.Any


#Region "Index-Variablen"
    ''' <summary>
    ''' These indexes are Shared, so one set serves every instance of the class. Until
    ''' Initialize_slotindex runs they all hold the Integer default 0, and every property would
    ''' address slot 0.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    ''' <summary>
    ''' Within this class only Initialize_slotindex writes this index. Being Friend Shared, it can
    ''' also be changed by other code in the same assembly, and such a change reaches every instance
    ''' at once.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_auarttext As Integer
    Friend Shared slotindex_bnddt As Integer
    ''' <summary>
    ''' bnddt and bnddtymd get two separate indexes, so the Date and its ymd text are two slots.
    ''' They are not one slot viewed in two ways.
    ''' </summary>
    Friend Shared slotindex_bnddtymd As Integer
    Friend Shared slotindex_wkunnr As Integer
    Friend Shared slotindex_wkunnrtext As Integer
    Friend Shared slotindex_bstkd As Integer
    Friend Shared slotindex_bsark As Integer
    ''' <summary>
    ''' Each dropdown_ index is resolved from its own prefixed name. None is computed from its
    ''' partner's index, so a dropdown slot can sit anywhere in the screen class layout relative to
    ''' the field it accompanies.
    ''' </summary>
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
    Friend Shared slotindex_augru As Integer
    Friend Shared slotindex_dropdown_augru As Integer
    Friend Shared slotindex_abgru As Integer
    Friend Shared slotindex_dropdown_abgru As Integer
    Friend Shared slotindex_dwerk As Integer
    Friend Shared slotindex_dropdown_dwerk As Integer
    Friend Shared slotindex_delco As Integer
    Friend Shared slotindex_dropdown_delco As Integer
    Friend Shared slotindex_gwldt As Integer
    Friend Shared slotindex_gwldtymd As Integer
    Friend Shared slotindex_auart As Integer
    ''' <summary>
    ''' The poscount index is distinct from the positions index further down. The integer count and
    ''' the folder are separate slots.
    ''' </summary>
    Friend Shared slotindex_poscount As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    Friend Shared slotindex_today As Integer
    ''' <summary>
    ''' This slot holds an object rather than text. Its property therefore goes through
    ''' ObjectByIndex, not StringByIndex.
    ''' </summary>
    Friend Shared slotindex_addon As Integer
    Friend Shared slotindex_calling_screen As Integer
    ''' <summary>
    ''' From here down to rfcmessages the indexes point at folder slots. They are plain Integers
    ''' like the rest, and only the accessor their property uses, FolderByIndex, treats them as
    ''' folders.
    ''' </summary>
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
    Friend Shared slotindex_texts As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_compmsg As Integer
    ''' <summary>
    ''' Last index of this region. The remaining one, slotindex_mysapdialog, is declared in the
    ''' Objekte region but belongs to the same set and is filled by the same method.
    ''' </summary>
    Friend Shared slotindex_rfcmessages As Integer
#End Region

    ''' <summary>
    ''' Names this wrapper to the base class. The string is the only link here between this class
    ''' and the screen class whose slot names Initialize_slotindex resolves.
    ''' </summary>
    Sub New()
        ' Only the class name is set here, and no index is resolved. Because the indexes are
        ' Shared, an instance built after another instance has run Initialize_slotindex finds them
        ' already filled. The first instance still has to call it explicitly.
        MyBase.S10classname = "customeroffer"
    End Sub

    ''' <summary>
    ''' Must run before any property or folder is touched, because every accessor depends on the
    ''' Shared indexes filled here. Calling it again from another instance overwrites them for all
    ''' instances, which only holds up while every instance has the same slot layout. Each string
    ''' must match a slot name of the screen class exactly.
    ''' </summary>
    Public Sub Initialize_slotindex()

        ' Each line pays one name lookup through ic and stores the result. The lines write
        ' distinct fields and none reads another, so their order can change freely. What matters
        ' is that every string matches the screen class and that the method completes before the
        ' first property access.
        slotindex_vbeln = ic.IndexByName("vbeln")
        ' Example of the uninitialized case: before this line and the one above have run, vbeln
        ' and kunnr both use index 0. Writing kunnr and then reading vbeln would then address the
        ' very same slot.
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_auarttext = ic.IndexByName("auarttext")
        slotindex_bnddt = ic.IndexByName("bnddt")
        slotindex_bnddtymd = ic.IndexByName("bnddtymd")
        slotindex_wkunnr = ic.IndexByName("wkunnr")
        slotindex_wkunnrtext = ic.IndexByName("wkunnrtext")
        slotindex_bstkd = ic.IndexByName("bstkd")
        slotindex_bsark = ic.IndexByName("bsark")
        ' dropdown_bsark is looked up by its full name rather than offset from bsark's index.
        ' Renaming either slot in the screen class means changing only its own string here.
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
        slotindex_augru = ic.IndexByName("augru")
        slotindex_dropdown_augru = ic.IndexByName("dropdown_augru")
        slotindex_abgru = ic.IndexByName("abgru")
        slotindex_dropdown_abgru = ic.IndexByName("dropdown_abgru")
        slotindex_dwerk = ic.IndexByName("dwerk")
        slotindex_dropdown_dwerk = ic.IndexByName("dropdown_dwerk")
        slotindex_delco = ic.IndexByName("delco")
        slotindex_dropdown_delco = ic.IndexByName("dropdown_delco")
        slotindex_gwldt = ic.IndexByName("gwldt")
        slotindex_gwldtymd = ic.IndexByName("gwldtymd")
        ' auart is resolved here, far from auarttext near the top. The properties depend only on
        ' each field receiving its own name's index, not on this sequence.
        slotindex_auart = ic.IndexByName("auart")
        slotindex_poscount = ic.IndexByName("poscount")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_waerk = ic.IndexByName("waerk")
        ' The three material_search strings and materialsearch_updatelevel are four distinct
        ' names. The folder materialsearch is a fifth, resolved further down.
        slotindex_material_searchtext = ic.IndexByName("material_searchtext")
        slotindex_material_searchtype = ic.IndexByName("material_searchtype")
        slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
        slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
        slotindex_today = ic.IndexByName("today")
        slotindex_addon = ic.IndexByName("addon")
        slotindex_calling_screen = ic.IndexByName("calling_screen")
        ' Folder slots are resolved with the same IndexByName call as scalar slots. This method
        ' does not check what kind of slot a name denotes; that is left to the typed accessor that
        ' later uses the index.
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
        slotindex_texts = ic.IndexByName("texts")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_compmsg = ic.IndexByName("compmsg")
        ' Last name in declaration order. The mysapdialog line after it covers the one index
        ' declared outside the Index-Variablen region.
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        ' This index is declared in the Objekte region further down, not with the others. A new
        ' slot needs both a field declaration and a line here, or its accessor reads slot 0.
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")

    End Sub

    ' PROPERTIES :

#Region "Property - Kopfdaten"
    ''' <summary>
    ''' This pattern holds for every scalar property in this region. Getter and setter address the
    ''' slot through the same Shared index and the same typed accessor, with no caching, validation
    ''' or conversion between. The wrapper keeps no value of its own, so a read after a write
    ''' returns whatever ic holds for that slot.
    ''' </summary>
    Public Property vbeln As String
        Get
            ' If Initialize_slotindex has not run, slotindex_vbeln is 0 and this reads slot 0.
            ' That is the same slot every other uninitialized property reads.
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ' The value is handed to ic as given. This setter has no guard against Nothing or an
            ' empty string.
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property

    ''' <summary>
    ''' kunnr and wkunnr use different indexes, so setting one leaves the other as it was.
    ''' </summary>
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property

    Public Property vkorg As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property

    Public Property vtweg As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property

    Public Property spart As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property

    ''' <summary>
    ''' auarttext and auart are separate slots. Writing auart through this class does not refresh
    ''' the text held here.
    ''' </summary>
    Public Property auarttext As String
        Get
            Return ic.StringByIndex(slotindex_auarttext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auarttext) = value
        End Set
    End Property

    ''' <summary>
    ''' The Date slot and the matching ymd string slot have separate indexes. Setting either
    ''' property here writes only its own slot, so this class does nothing to keep the two in step.
    ''' The same holds for bstdk, ketdat, prsdt and gwldt.
    ''' </summary>
    Public Property bnddt As Date
        Get
            ' Read through DateByIndex, so the ymd string slot is not consulted. Example: after
            ' setting bnddt to a new date while bnddtymd still holds older text, the two
            ' properties report different values until the string is written as well.
            Return ic.DateByIndex(slotindex_bnddt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_bnddt) = value
        End Set
    End Property

    Public Property bnddtymd As String
        Get
            ' The text companion of bnddt is read with StringByIndex. Its format is not checked by
            ' this accessor.
            Return ic.StringByIndex(slotindex_bnddtymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bnddtymd) = value
        End Set
    End Property

    Public Property wkunnr As String
        Get
            Return ic.StringByIndex(slotindex_wkunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_wkunnr) = value
        End Set
    End Property

    ''' <summary>
    ''' wkunnrtext has its own slot apart from wkunnr. Changing wkunnr here does not alter this
    ''' text.
    ''' </summary>
    Public Property wkunnrtext As String
        Get
            Return ic.StringByIndex(slotindex_wkunnrtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_wkunnrtext) = value
        End Set
    End Property

    Public Property bstkd As String
        Get
            Return ic.StringByIndex(slotindex_bstkd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bstkd) = value
        End Set
    End Property

    Public Property bsark As String
        Get
            Return ic.StringByIndex(slotindex_bsark)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bsark) = value
        End Set
    End Property

    ''' <summary>
    ''' Held in its own slot apart from bsark. Writing one of the pair here never changes the other.
    ''' The same holds for every dropdown_ property below.
    ''' </summary>
    Public Property dropdown_bsark As String
        Get
            ' Example: writing a new value to bsark leaves dropdown_bsark exactly as before, and
            ' writing dropdown_bsark leaves bsark unchanged. Any coupling between the two must be
            ' done by the caller.
            Return ic.StringByIndex(slotindex_dropdown_bsark)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_bsark) = value
        End Set
    End Property

    Public Property inco1 As String
        Get
            Return ic.StringByIndex(slotindex_inco1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inco1) = value
        End Set
    End Property

    Public Property dropdown_inco1 As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_inco1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_inco1) = value
        End Set
    End Property

    Public Property inco2 As String
        Get
            Return ic.StringByIndex(slotindex_inco2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_inco2) = value
        End Set
    End Property

    Public Property zterm As String
        Get
            Return ic.StringByIndex(slotindex_zterm)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_zterm) = value
        End Set
    End Property

    Public Property dropdown_zterm As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_zterm)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_zterm) = value
        End Set
    End Property

    Public Property bstdk As Date
        Get
            Return ic.DateByIndex(slotindex_bstdk)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_bstdk) = value
        End Set
    End Property

    Public Property bstdkymd As String
        Get
            Return ic.StringByIndex(slotindex_bstdkymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bstdkymd) = value
        End Set
    End Property

    Public Property ihrez As String
        Get
            Return ic.StringByIndex(slotindex_ihrez)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ihrez) = value
        End Set
    End Property

    Public Property ketdat As Date
        Get
            Return ic.DateByIndex(slotindex_ketdat)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_ketdat) = value
        End Set
    End Property

    Public Property ketdatymd As String
        Get
            Return ic.StringByIndex(slotindex_ketdatymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_ketdatymd) = value
        End Set
    End Property

    Public Property prsdt As Date
        Get
            Return ic.DateByIndex(slotindex_prsdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_prsdt) = value
        End Set
    End Property

    Public Property prsdtymd As String
        Get
            Return ic.StringByIndex(slotindex_prsdtymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_prsdtymd) = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only Boolean property in the class. Changing its type would mean replacing
    ''' BooleanByIndex in both getter and setter, since the accessor decides how the slot is read.
    ''' </summary>
    Public Property autlf As Boolean
        Get
            ' Uses the same index as the setter below, so a value written through this property is
            ' read back from the same slot.
            Return ic.BooleanByIndex(slotindex_autlf)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_autlf) = value
        End Set
    End Property

    Public Property vsbed As String
        Get
            Return ic.StringByIndex(slotindex_vsbed)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vsbed) = value
        End Set
    End Property

    Public Property dropdown_vsbed As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_vsbed)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_vsbed) = value
        End Set
    End Property

    Public Property vsart As String
        Get
            Return ic.StringByIndex(slotindex_vsart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vsart) = value
        End Set
    End Property

    Public Property dropdown_vsart As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_vsart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_vsart) = value
        End Set
    End Property

    Public Property contn As String
        Get
            Return ic.StringByIndex(slotindex_contn)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_contn) = value
        End Set
    End Property

    Public Property dropdown_contn As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_contn)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_contn) = value
        End Set
    End Property

    Public Property augru As String
        Get
            Return ic.StringByIndex(slotindex_augru)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_augru) = value
        End Set
    End Property

    Public Property dropdown_augru As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_augru)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_augru) = value
        End Set
    End Property

    Public Property abgru As String
        Get
            Return ic.StringByIndex(slotindex_abgru)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_abgru) = value
        End Set
    End Property

    Public Property dropdown_abgru As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_abgru)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_abgru) = value
        End Set
    End Property

    Public Property dwerk As String
        Get
            Return ic.StringByIndex(slotindex_dwerk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dwerk) = value
        End Set
    End Property

    Public Property dropdown_dwerk As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_dwerk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_dwerk) = value
        End Set
    End Property

    Public Property delco As String
        Get
            Return ic.StringByIndex(slotindex_delco)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_delco) = value
        End Set
    End Property

    Public Property dropdown_delco As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_delco)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dropdown_delco) = value
        End Set
    End Property

    Public Property gwldt As Date
        Get
            Return ic.DateByIndex(slotindex_gwldt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_gwldt) = value
        End Set
    End Property

    Public Property gwldtymd As String
        Get
            Return ic.StringByIndex(slotindex_gwldtymd)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_gwldtymd) = value
        End Set
    End Property

    Public Property auart As String
        Get
            Return ic.StringByIndex(slotindex_auart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in its own integer slot. Nothing in this class derives it from the rows of positions,
    ''' so it can differ from the folder's actual row count.
    ''' </summary>
    Public Property poscount As Integer
        Get
            ' Getter and setter both go through IntegerByIndex with the shared index. Only whole
            ' numbers pass through this property.
            Return ic.IntegerByIndex(slotindex_poscount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_poscount) = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as String, so no parsing or number formatting happens in this accessor. Callers that
    ''' need arithmetic must convert it themselves.
    ''' </summary>
    Public Property netwr As String
        Get
            ' netwr and waerk sit in separate string slots. This property returns the text alone,
            ' with nothing from waerk attached.
            Return ic.StringByIndex(slotindex_netwr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_netwr) = value
        End Set
    End Property

    Public Property waerk As String
        Get
            Return ic.StringByIndex(slotindex_waerk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property

    ''' <summary>
    ''' material_searchtext, material_searchtype and material_searchcomment are three independent
    ''' text slots. Setting one does not clear or update the others.
    ''' </summary>
    Public Property material_searchtext As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material_searchtext) = value
        End Set
    End Property

    Public Property material_searchtype As String
        Get
            Return ic.StringByIndex(slotindex_material_searchtype)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material_searchtype) = value
        End Set
    End Property

    Public Property material_searchcomment As String
        Get
            Return ic.StringByIndex(slotindex_material_searchcomment)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_material_searchcomment) = value
        End Set
    End Property

    ''' <summary>
    ''' Integer slot with no range check here. Any Integer value is written through as given.
    ''' </summary>
    Public Property materialsearch_updatelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Plain String slot, not a Date. No conversion to or from Date happens in this class.
    ''' </summary>
    Public Property today As String
        Get
            Return ic.StringByIndex(slotindex_today)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_today) = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as the framework base type, so callers must cast the result to reach members of a more
    ''' specific class.
    ''' </summary>
    Public Property addon As NormeLor.Any
        Get
            ' The object read from the slot is returned as NormeLor.Any, so a caller gets the base
            ' type whatever subclass was stored.
            Return ic.ObjectByIndex(slotindex_addon)
        End Get
        Set(value As NormeLor.Any)
            ' Any NormeLor.Any value, Nothing included, is passed straight to ic. This setter does
            ' not check it further.
            ic.ObjectByIndex(slotindex_addon) = value
        End Set
    End Property

    ''' <summary>
    ''' A plain text slot. This class does not check that the string names an existing screen.
    ''' </summary>
    Public Property calling_screen As String
        Get
            Return ic.StringByIndex(slotindex_calling_screen)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_calling_screen) = value
        End Set
    End Property

#End Region


#Region "Property - Folder "
    ''' <summary>
    ''' Folder properties are read-only: this class offers no way to swap the folder in a slot.
    ''' Callers change rows through the returned folder object. The same holds for all folder
    ''' properties in this region.
    ''' </summary>
    Public ReadOnly Property positions() As NormeLor.Folder
        Get
            ' Each read asks ic again, since the wrapper holds no folder reference. A caller
            ' working with the same folder several times in a row can keep the returned object in
            ' a local.
            Return ic.FolderByIndex(slotindex_positions)
        End Get
    End Property

    Public ReadOnly Property materialsearch() As NormeLor.Folder
        Get
            ' The folder materialsearch and the integer materialsearch_updatelevel use separate
            ' indexes. Reading this property does not touch the update level.
            Return ic.FolderByIndex(slotindex_materialsearch)
        End Get
    End Property

    ''' <summary>
    ''' contacts_input and contacts_output are two independent folders. Nothing in this class copies
    ''' rows between them.
    ''' </summary>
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

    ''' <summary>
    ''' dwerk_input and dwerk_output are folder slots separate from the string dwerk and from
    ''' dropdown_dwerk. Four indexes carry dwerk in their names.
    ''' </summary>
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
    ''' The five all_ folders follow one pattern: a single index each, exposed read-only through
    ''' FolderByIndex.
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

    Public ReadOnly Property texts() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_texts)
        End Get
    End Property

    ''' <summary>
    ''' rfc_input and rfc_output are distinct slots. Filling one through its returned folder does
    ''' nothing to the other within this class.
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

    ''' <summary>
    ''' rfcmessages and compmsg are separate folders. Reading one never includes the rows of the
    ''' other.
    ''' </summary>
    Public ReadOnly Property rfcmessages() As NormeLor.Folder
        Get
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property

#End Region


#Region "Property - Objekte"

    ''' <summary>
    ''' Declared here but filled in Initialize_slotindex together with the other indexes.
    ''' </summary>
    Friend Shared slotindex_mysapdialog As Integer
    ''' <summary>
    ''' The getter narrows whatever object the slot holds to sapdialog. If the slot holds another
    ''' type, the conversion fails when the property is read, not when the value is stored.
    ''' </summary>
    Public Property mysapdialog As sapdialog
        Get
            ' The slot is read through ObjectByIndex and narrowed on return. The setter's
            ' parameter type means this property itself can only store a sapdialog or Nothing. The
            ' same index reached directly through ic.ObjectByIndex could still hold some other
            ' object, and that is when the narrowing here would fail.
            Return ic.ObjectByIndex(slotindex_mysapdialog)
        End Get
        Set(value As sapdialog)
            ' The index used here comes from the field declared just above. Like the others, it
            ' stays 0 until Initialize_slotindex has run.
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property

#End Region

#Region "Property - Zugriff auf die Slots"
    ''' <summary>
    ''' Builds a new S10_Slots_customeroffer over ic on every call. Repeated calls allocate
    ''' repeatedly, so a caller that needs it often should keep the result.
    ''' </summary>
    Public Function Slot() As S10_Slots_customeroffer
        ' The new object is handed the ic this wrapper reads and writes through. No separate copy
        ' is made here.
        Return New S10_Slots_customeroffer(ic)
    End Function
#End Region

End Class
