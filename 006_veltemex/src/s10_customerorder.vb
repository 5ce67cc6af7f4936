Option Explicit On 
Option Strict On
Imports NormeLor

''' <summary>
''' This is a typed view of a customerorder object. Apart from the shared slot indices it has no
''' fields of its own. Every property reads or writes a slot of the inherited ic by a cached integer
''' index.
''' </summary>
Public Class S10_customerorder
    Inherits Any
    ''' <summary>
    ''' These indices are Shared, so one set serves every instance. Until Initialize_slotindex runs
    ''' they all stay at 0, the Integer default, and every property below then reads and writes slot
    ''' 0. Friend makes them visible to other types in this assembly.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    ''' <summary>
    ''' Each slotindex_ field is read by exactly one property below and written by exactly one
    ''' IndexByName call in Initialize_slotindex. Adding a slot therefore means adding the field,
    ''' the call and the property together. A field with no matching call stays at 0, and its
    ''' property then quietly uses slot 0.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_offervbeln As Integer
    Friend Shared slotindex_auarttext As Integer
    Friend Shared slotindex_wkunnr As Integer
    Friend Shared slotindex_wkunnrtext As Integer
    Friend Shared slotindex_bstkd As Integer
    Friend Shared slotindex_bsark As Integer
    ''' <summary>
    ''' A dropdown_ index sits next to the index of its value slot only in this listing. The numbers
    ''' themselves come from IndexByName at run time, so the declaration order here has no bearing
    ''' on which slot each index points to.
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
    Friend Shared slotindex_regru As Integer
    Friend Shared slotindex_dropdown_regru As Integer
    ''' <summary>
    ''' Besides regru and dropdown_regru, the regru_ group holds four value indices and four
    ''' dropdown_ indices, ten in all. Each is looked up separately, so no index in this group is
    ''' computed from another.
    ''' </summary>
    Friend Shared slotindex_regru_fu_code As Integer
    Friend Shared slotindex_dropdown_regru_fu_code As Integer
    Friend Shared slotindex_regru_refund_control As Integer
    Friend Shared slotindex_dropdown_regru_refund_control As Integer
    Friend Shared slotindex_regru_refund_code As Integer
    Friend Shared slotindex_dropdown_regru_refund_code As Integer
    Friend Shared slotindex_regru_refund_type As Integer
    Friend Shared slotindex_dropdown_regru_refund_type As Integer
    Friend Shared slotindex_dwerk As Integer
    Friend Shared slotindex_dropdown_dwerk As Integer
    Friend Shared slotindex_delco As Integer
    Friend Shared slotindex_dropdown_delco As Integer
    Friend Shared slotindex_gwldt As Integer
    Friend Shared slotindex_gwldtymd As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_poscount As Integer
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_calling_screen As Integer
    Friend Shared slotindex_material_searchtext As Integer
    Friend Shared slotindex_material_searchtype As Integer
    Friend Shared slotindex_material_searchcomment As Integer
    Friend Shared slotindex_materialsearch_updatelevel As Integer
    ''' <summary>
    ''' From here through slotindex_rfcmessages the indices serve sixteen read-only Folder
    ''' properties, and slotindex_mysapdialog serves an Object slot. Initialize_slotindex resolves
    ''' them with the same IndexByName call as the scalars, so nothing at that point checks what
    ''' kind of value a slot holds.
    ''' </summary>
    Friend Shared slotindex_positions As Integer
    Friend Shared slotindex_materialsearch As Integer
    Friend Shared slotindex_contacts_input As Integer
    Friend Shared slotindex_contacts_output As Integer
    Friend Shared slotindex_ddl As Integer
    Friend Shared slotindex_dwerk_input As Integer
    Friend Shared slotindex_dwerk_output As Integer
    Friend Shared slotindex_all_t173t As Integer
    Friend Shared slotindex_all_t176t As Integer
    Friend Shared slotindex_all_tinct As Integer
    Friend Shared slotindex_all_tvzbt As Integer
    Friend Shared slotindex_texts As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Friend Shared slotindex_compmsg As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_mysapdialog As Integer
    ''' <summary>
    ''' The constructor sets S10classname only. It does not resolve slot indices, which is left to
    ''' Initialize_slotindex.
    ''' </summary>
    Sub New()
        ' The constructor does not touch ic or the Shared indices, so instances can be created in
        ' any order relative to Initialize_slotindex. Only property access depends on that method
        ' having run.
        S10classname = "customerorder"
    End Sub
    ''' <summary>
    ''' Call this before using any property. The results go into Shared fields, so the last instance
    ''' to call it sets the indices for every instance, and all instances must share the same slot
    ''' layout. Each string must match its slot name exactly. If a name is changed on only one side,
    ''' that property uses whatever index IndexByName returns for a name it does not know.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' All 75 calls go through this instance's ic, and every Shared index is overwritten on
        ' each run, even one that comes out unchanged. For example, if this instance's layout puts
        ' kunnr at 1 and another instance's puts it at 2, both instances use whichever of 1 or 2
        ' the later call to this method stored.
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_offervbeln = ic.IndexByName("offervbeln")
        slotindex_auarttext = ic.IndexByName("auarttext")
        slotindex_wkunnr = ic.IndexByName("wkunnr")
        slotindex_wkunnrtext = ic.IndexByName("wkunnrtext")
        slotindex_bstkd = ic.IndexByName("bstkd")
        slotindex_bsark = ic.IndexByName("bsark")
        ' Each dropdown_ name is a separate literal, not built by prefixing the value name.
        ' Renaming bsark in the slot layout therefore means editing both "bsark" and
        ' "dropdown_bsark" here.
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
        slotindex_regru = ic.IndexByName("regru")
        slotindex_dropdown_regru = ic.IndexByName("dropdown_regru")
        ' The regru_ strings follow the same rule: each of the ten names in this group is typed
        ' out in full. A mistyped suffix here affects only the one property that reads that index.
        slotindex_regru_fu_code = ic.IndexByName("regru_fu_code")
        slotindex_dropdown_regru_fu_code = ic.IndexByName("dropdown_regru_fu_code")
        slotindex_regru_refund_control = ic.IndexByName("regru_refund_control")
        slotindex_dropdown_regru_refund_control = ic.IndexByName("dropdown_regru_refund_control")
        slotindex_regru_refund_code = ic.IndexByName("regru_refund_code")
        slotindex_dropdown_regru_refund_code = ic.IndexByName("dropdown_regru_refund_code")
        slotindex_regru_refund_type = ic.IndexByName("regru_refund_type")
        slotindex_dropdown_regru_refund_type = ic.IndexByName("dropdown_regru_refund_type")
        slotindex_dwerk = ic.IndexByName("dwerk")
        slotindex_dropdown_dwerk = ic.IndexByName("dropdown_dwerk")
        slotindex_delco = ic.IndexByName("delco")
        slotindex_dropdown_delco = ic.IndexByName("dropdown_delco")
        slotindex_gwldt = ic.IndexByName("gwldt")
        slotindex_gwldtymd = ic.IndexByName("gwldtymd")
        slotindex_auart = ic.IndexByName("auart")
        ' poscount and materialsearch_updatelevel are resolved here like the strings, though their
        ' properties go through IntegerByIndex. The index is only an Integer position and does not
        ' carry the slot's type.
        slotindex_poscount = ic.IndexByName("poscount")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_calling_screen = ic.IndexByName("calling_screen")
        slotindex_material_searchtext = ic.IndexByName("material_searchtext")
        slotindex_material_searchtype = ic.IndexByName("material_searchtype")
        slotindex_material_searchcomment = ic.IndexByName("material_searchcomment")
        slotindex_materialsearch_updatelevel = ic.IndexByName("materialsearch_updatelevel")
        ' The folder indices are resolved in this same pass. The folder properties therefore need
        ' this method to have run, just as the scalar ones do.
        slotindex_positions = ic.IndexByName("positions")
        slotindex_materialsearch = ic.IndexByName("materialsearch")
        slotindex_contacts_input = ic.IndexByName("contacts_input")
        slotindex_contacts_output = ic.IndexByName("contacts_output")
        slotindex_ddl = ic.IndexByName("ddl")
        slotindex_dwerk_input = ic.IndexByName("dwerk_input")
        slotindex_dwerk_output = ic.IndexByName("dwerk_output")
        slotindex_all_t173t = ic.IndexByName("all_t173t")
        slotindex_all_t176t = ic.IndexByName("all_t176t")
        slotindex_all_tinct = ic.IndexByName("all_tinct")
        slotindex_all_tvzbt = ic.IndexByName("all_tvzbt")
        slotindex_texts = ic.IndexByName("texts")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        slotindex_compmsg = ic.IndexByName("compmsg")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        ' The mysapdialog index is resolved last, but nothing depends on the order of these calls.
        ' Each line assigns only its own field and reads no field set by an earlier line.
        slotindex_mysapdialog = ic.IndexByName("mysapdialog")
    End Sub
    ''' <summary>
    ''' Each scalar property is a direct pass-through. The getter returns the slot value and the
    ''' setter stores the value unchanged. There is no validation, trimming or length check here.
    ''' </summary>
    Public Property vbeln() As String
        Get
            ' Assigning to the property name inside Get sets the value the getter returns. With no
            ' other statement, the getter hands back exactly what StringByIndex yields for the
            ' cached index.
            vbeln = ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ' Only the index is Shared. The value goes through this instance's ic, so writing
            ' vbeln on one instance uses the same index as every other instance, but its own ic.
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property kunnr() As String
        Get
            kunnr = ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property vkorg() As String
        Get
            ' vkorg, vtweg and spart are three independent string slots. Nothing in this class
            ' checks them as a combination or sets one when another changes.
            vkorg = ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            vtweg = ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            spart = ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
    Public Property offervbeln() As String
        Get
            ' offervbeln has its own slot, apart from vbeln, so copying one to the other is left
            ' to the caller.
            offervbeln = ic.StringByIndex(slotindex_offervbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_offervbeln) = value
        End Set
    End Property
    Public Property auarttext() As String
        Get
            ' auarttext is not derived from auart further down. Setting auart leaves this text as
            ' it was until something writes it.
            auarttext = ic.StringByIndex(slotindex_auarttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auarttext) = value
        End Set
    End Property
    Public Property wkunnr() As String
        Get
            ' wkunnr and wkunnrtext are likewise independent, so changing wkunnr does not refresh
            ' wkunnrtext in this class.
            wkunnr = ic.StringByIndex(slotindex_wkunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wkunnr) = value
        End Set
    End Property
    Public Property wkunnrtext() As String
        Get
            wkunnrtext = ic.StringByIndex(slotindex_wkunnrtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wkunnrtext) = value
        End Set
    End Property
    Public Property bstkd() As String
        Get
            ' bstkd is a String slot, separate from the Date slot bstdk despite the close names.
            ' Under Option Strict, assigning a Date to bstkd or a String to bstdk without an
            ' explicit conversion does not compile, which catches a swap of the two.
            bstkd = ic.StringByIndex(slotindex_bstkd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstkd) = value
        End Set
    End Property
    Public Property bsark() As String
        Get
            bsark = ic.StringByIndex(slotindex_bsark)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bsark) = value
        End Set
    End Property
    ''' <summary>
    ''' Each dropdown_ property has its own slot, separate from its value slot. Setting bsark here
    ''' does not touch dropdown_bsark, so the caller must keep each pair consistent. The same
    ''' applies to every value/dropdown_ pair below, including the regru_ group.
    ''' </summary>
    Public Property dropdown_bsark() As String
        Get
            dropdown_bsark = ic.StringByIndex(slotindex_dropdown_bsark)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_bsark) = value
        End Set
    End Property
    Public Property inco1() As String
        Get
            ' inco1 and inco2 are separate slots, and only inco1 has a dropdown_ partner. inco2 is
            ' a plain string with no list slot beside it.
            inco1 = ic.StringByIndex(slotindex_inco1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inco1) = value
        End Set
    End Property
    Public Property dropdown_inco1() As String
        Get
            dropdown_inco1 = ic.StringByIndex(slotindex_dropdown_inco1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_inco1) = value
        End Set
    End Property
    Public Property inco2() As String
        Get
            inco2 = ic.StringByIndex(slotindex_inco2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inco2) = value
        End Set
    End Property
    Public Property zterm() As String
        Get
            ' zterm pairs with dropdown_zterm just as bsark does. .NET strings are immutable, so
            ' changing either slot means assigning a new string through its setter.
            zterm = ic.StringByIndex(slotindex_zterm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_zterm) = value
        End Set
    End Property
    Public Property dropdown_zterm() As String
        Get
            dropdown_zterm = ic.StringByIndex(slotindex_dropdown_zterm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_zterm) = value
        End Set
    End Property
    ''' <summary>
    ''' bstdk and bstdkymd are separate slots, one Date and one String. Nothing in this class
    ''' converts between them, so writing one leaves the other unchanged. The same holds for ketdat,
    ''' prsdt and gwldt and their ymd partners.
    ''' </summary>
    Public Property bstdk() As Date
        Get
            ' Because Date is a value type, this property never returns Nothing. A caller that
            ' assigns Nothing to bstdk passes Date's default, midnight on 1 January 0001, on to
            ' DateByIndex.
            bstdk = ic.DateByIndex(slotindex_bstdk)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_bstdk) = value
        End Set
    End Property
    Public Property bstdkymd() As String
        Get
            bstdkymd = ic.StringByIndex(slotindex_bstdkymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstdkymd) = value
        End Set
    End Property
    Public Property ihrez() As String
        Get
            ihrez = ic.StringByIndex(slotindex_ihrez)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ihrez) = value
        End Set
    End Property
    Public Property ketdat() As Date
        Get
            ketdat = ic.DateByIndex(slotindex_ketdat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_ketdat) = value
        End Set
    End Property
    Public Property ketdatymd() As String
        Get
            ketdatymd = ic.StringByIndex(slotindex_ketdatymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ketdatymd) = value
        End Set
    End Property
    Public Property prsdt() As Date
        Get
            prsdt = ic.DateByIndex(slotindex_prsdt)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_prsdt) = value
        End Set
    End Property
    Public Property prsdtymd() As String
        Get
            prsdtymd = ic.StringByIndex(slotindex_prsdtymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_prsdtymd) = value
        End Set
    End Property
    Public Property autlf() As Boolean
        Get
            ' autlf is a Boolean, so the property offers only True and False. Assigning Nothing to
            ' it in Visual Basic passes False. Any distinction between a slot that was never set
            ' and one set to False cannot be made through this property.
            autlf = ic.BooleanByIndex(slotindex_autlf)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_autlf) = value
        End Set
    End Property
    Public Property vsbed() As String
        Get
            ' vsbed, vsart, contn and augru each follow the value/dropdown_ pattern. The value
            ' setter stores any string, so a value that does not appear in the matching dropdown_
            ' slot is still accepted here.
            vsbed = ic.StringByIndex(slotindex_vsbed)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vsbed) = value
        End Set
    End Property
    Public Property dropdown_vsbed() As String
        Get
            dropdown_vsbed = ic.StringByIndex(slotindex_dropdown_vsbed)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_vsbed) = value
        End Set
    End Property
    Public Property vsart() As String
        Get
            vsart = ic.StringByIndex(slotindex_vsart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vsart) = value
        End Set
    End Property
    Public Property dropdown_vsart() As String
        Get
            dropdown_vsart = ic.StringByIndex(slotindex_dropdown_vsart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_vsart) = value
        End Set
    End Property
    Public Property contn() As String
        Get
            contn = ic.StringByIndex(slotindex_contn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_contn) = value
        End Set
    End Property
    Public Property dropdown_contn() As String
        Get
            dropdown_contn = ic.StringByIndex(slotindex_dropdown_contn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_contn) = value
        End Set
    End Property
    Public Property augru() As String
        Get
            augru = ic.StringByIndex(slotindex_augru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_augru) = value
        End Set
    End Property
    Public Property dropdown_augru() As String
        Get
            dropdown_augru = ic.StringByIndex(slotindex_dropdown_augru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_augru) = value
        End Set
    End Property
    Public Property regru() As String
        Get
            ' Setting regru does not clear or refresh regru_fu_code, regru_refund_control,
            ' regru_refund_code or regru_refund_type. The caller must write each of the five
            ' values that should change.
            regru = ic.StringByIndex(slotindex_regru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_regru) = value
        End Set
    End Property
    Public Property dropdown_regru() As String
        Get
            dropdown_regru = ic.StringByIndex(slotindex_dropdown_regru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_regru) = value
        End Set
    End Property
    Public Property regru_fu_code() As String
        Get
            regru_fu_code = ic.StringByIndex(slotindex_regru_fu_code)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_regru_fu_code) = value
        End Set
    End Property
    Public Property dropdown_regru_fu_code() As String
        Get
            dropdown_regru_fu_code = ic.StringByIndex(slotindex_dropdown_regru_fu_code)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_regru_fu_code) = value
        End Set
    End Property
    Public Property regru_refund_control() As String
        Get
            regru_refund_control = ic.StringByIndex(slotindex_regru_refund_control)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_regru_refund_control) = value
        End Set
    End Property
    Public Property dropdown_regru_refund_control() As String
        Get
            dropdown_regru_refund_control = ic.StringByIndex(slotindex_dropdown_regru_refund_control)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_regru_refund_control) = value
        End Set
    End Property
    Public Property regru_refund_code() As String
        Get
            regru_refund_code = ic.StringByIndex(slotindex_regru_refund_code)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_regru_refund_code) = value
        End Set
    End Property
    Public Property dropdown_regru_refund_code() As String
        Get
            dropdown_regru_refund_code = ic.StringByIndex(slotindex_dropdown_regru_refund_code)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_regru_refund_code) = value
        End Set
    End Property
    Public Property regru_refund_type() As String
        Get
            regru_refund_type = ic.StringByIndex(slotindex_regru_refund_type)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_regru_refund_type) = value
        End Set
    End Property
    Public Property dropdown_regru_refund_type() As String
        Get
            dropdown_regru_refund_type = ic.StringByIndex(slotindex_dropdown_regru_refund_type)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_regru_refund_type) = value
        End Set
    End Property
    Public Property dwerk() As String
        Get
            ' dwerk and dropdown_dwerk are strings, while dwerk_input and dwerk_output further
            ' down are folders. Sharing the base name does not link them in this class.
            dwerk = ic.StringByIndex(slotindex_dwerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dwerk) = value
        End Set
    End Property
    Public Property dropdown_dwerk() As String
        Get
            dropdown_dwerk = ic.StringByIndex(slotindex_dropdown_dwerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_dwerk) = value
        End Set
    End Property
    Public Property delco() As String
        Get
            delco = ic.StringByIndex(slotindex_delco)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_delco) = value
        End Set
    End Property
    Public Property dropdown_delco() As String
        Get
            dropdown_delco = ic.StringByIndex(slotindex_dropdown_delco)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_delco) = value
        End Set
    End Property
    Public Property gwldt() As Date
        Get
            ' gwldt is the fourth Date slot, after bstdk, ketdat and prsdt. It follows the same
            ' rules: a Date value is never Nothing, and its ymd partner is not updated.
            gwldt = ic.DateByIndex(slotindex_gwldt)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_gwldt) = value
        End Set
    End Property
    Public Property gwldtymd() As String
        Get
            gwldtymd = ic.StringByIndex(slotindex_gwldtymd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_gwldtymd) = value
        End Set
    End Property
    Public Property auart() As String
        Get
            ' Setting auart does not update auarttext, so a caller that needs the two in step must
            ' write both.
            auart = ic.StringByIndex(slotindex_auart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property
    ''' <summary>
    ''' poscount is its own Integer slot and is not computed from the positions folder. Adding or
    ''' removing positions leaves it unchanged unless something sets it explicitly.
    ''' </summary>
    Public Property poscount() As Integer
        Get
            ' For example, with poscount at 0, adding three entries to positions still reads 0
            ' here until a caller assigns 3. A negative value is also accepted, since the Integer
            ' is passed on without a range check.
            poscount = ic.IntegerByIndex(slotindex_poscount)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_poscount) = value
        End Set
    End Property
    ''' <summary>
    ''' netwr is held as a String, so this property accepts any text. Any arithmetic or numeric
    ''' comparison needs an explicit parse under Option Strict. netwr and waerk are independent
    ''' slots, and this class never sets one from the other.
    ''' </summary>
    Public Property netwr() As String
        Get
            netwr = ic.StringByIndex(slotindex_netwr)
        End Get
        Set(ByVal value As String)
            ' Text such as "1.234,50" and "1234.50" is stored exactly as given. A later reader
            ' that parses netwr must therefore use the same number format as whoever wrote it.
            ic.StringByIndex(slotindex_netwr) = value
        End Set
    End Property
    Public Property waerk() As String
        Get
            waerk = ic.StringByIndex(slotindex_waerk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waerk) = value
        End Set
    End Property
    Public Property calling_screen() As String
        Get
            ' calling_screen is stored as free text. This class does not compare it against any
            ' list of allowed values.
            calling_screen = ic.StringByIndex(slotindex_calling_screen)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_calling_screen) = value
        End Set
    End Property

    Public Property material_searchtext() As String
        Get
            ' material_searchtext, material_searchtype and material_searchcomment are three
            ' independent string slots. Writing any of them does not change the materialsearch
            ' folder or materialsearch_updatelevel in this class.
            material_searchtext = ic.StringByIndex(slotindex_material_searchtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtext) = value
        End Set
    End Property

    Public Property material_searchtype() As String
        Get
            material_searchtype = ic.StringByIndex(slotindex_material_searchtype)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchtype) = value
        End Set
    End Property

    Public Property material_searchcomment() As String
        Get
            material_searchcomment = ic.StringByIndex(slotindex_material_searchcomment)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_material_searchcomment) = value
        End Set
    End Property

    ''' <summary>
    ''' This Integer slot is separate from the materialsearch folder. Reading or changing the folder
    ''' does not change this value in this class.
    ''' </summary>
    Public Property materialsearch_updatelevel() As Integer
        Get
            materialsearch_updatelevel = ic.IntegerByIndex(slotindex_materialsearch_updatelevel)
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, including a value lower than the current one. The setter
            ' does not compare the new value with the old.
            ic.IntegerByIndex(slotindex_materialsearch_updatelevel) = value
        End Set
    End Property

    ''' <summary>
    ''' Folder slots have no setter. Callers work on the folder that is returned and cannot assign a
    ''' different folder to the slot through this class. Each access looks the folder up in ic again
    ''' by index.
    ''' </summary>
    Public ReadOnly Property positions() As NormeLor.Folder
        Get
            ' ReadOnly blocks only assigning a different folder through this property. The caller
            ' can still change the contents of the folder it gets back.
            positions = ic.FolderByIndex(slotindex_positions)
        End Get
    End Property
    Public ReadOnly Property materialsearch() As NormeLor.Folder
        Get
            materialsearch = ic.FolderByIndex(slotindex_materialsearch)
        End Get
    End Property
    Public ReadOnly Property contacts_input() As NormeLor.Folder
        Get
            contacts_input = ic.FolderByIndex(slotindex_contacts_input)
        End Get
    End Property
    Public ReadOnly Property contacts_output() As NormeLor.Folder
        Get
            contacts_output = ic.FolderByIndex(slotindex_contacts_output)
        End Get
    End Property
    Public ReadOnly Property ddl() As NormeLor.Folder
        Get
            ddl = ic.FolderByIndex(slotindex_ddl)
        End Get
    End Property

    Public ReadOnly Property dwerk_input() As NormeLor.Folder
        Get
            dwerk_input = ic.FolderByIndex(slotindex_dwerk_input)
        End Get
    End Property
    Public ReadOnly Property dwerk_output() As NormeLor.Folder
        Get
            dwerk_output = ic.FolderByIndex(slotindex_dwerk_output)
        End Get
    End Property
    Public ReadOnly Property all_t173t() As NormeLor.Folder
        Get
            ' all_t173t, all_t176t, all_tinct and all_tvzbt are four more read-only folders, each
            ' resolved by its literal name. None of them is filled or refreshed by this class.
            all_t173t = ic.FolderByIndex(slotindex_all_t173t)
        End Get
    End Property

    Public ReadOnly Property all_t176t() As NormeLor.Folder
        Get
            all_t176t = ic.FolderByIndex(slotindex_all_t176t)
        End Get
    End Property

    Public ReadOnly Property all_tinct() As NormeLor.Folder
        Get
            all_tinct = ic.FolderByIndex(slotindex_all_tinct)
        End Get
    End Property
    Public ReadOnly Property all_tvzbt() As NormeLor.Folder
        Get
            all_tvzbt = ic.FolderByIndex(slotindex_all_tvzbt)
        End Get
    End Property

    Public ReadOnly Property texts() As NormeLor.Folder
        Get
            texts = ic.FolderByIndex(slotindex_texts)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input and rfc_output are separate folders. So are contacts_input and contacts_output,
    ''' and dwerk_input and dwerk_output. Nothing here copies data between the two members of a
    ''' pair.
    ''' </summary>
    Public ReadOnly Property rfc_input() As NormeLor.Folder
        Get
            rfc_input = ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property

    Public ReadOnly Property rfc_output() As NormeLor.Folder
        Get
            rfc_output = ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

    Public ReadOnly Property compmsg() As NormeLor.Folder
        Get
            ' compmsg and rfcmessages are separate folders. Nothing here moves entries between
            ' them, or between either of them and rfc_output.
            compmsg = ic.FolderByIndex(slotindex_compmsg)
        End Get
    End Property

    Public ReadOnly Property rfcmessages() As NormeLor.Folder
        Get
            rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property

    ''' <summary>
    ''' Unlike the folders, this non-scalar slot has a setter, so the whole sapdialog object can be
    ''' replaced. It goes through ObjectByIndex, and the cast to sapdialog happens on each read, not
    ''' when the value is stored.
    ''' </summary>
    Public Property mysapdialog() As sapdialog
        Get
            ' Option Strict requires this explicit cast. CType raises InvalidCastException if the
            ' slot holds an object that cannot be converted to sapdialog.
            mysapdialog = CType(ic.ObjectByIndex(slotindex_mysapdialog), sapdialog)
        End Get
        Set(ByVal value As sapdialog)
            ' The value is stored as given, with no type or null check in this class.
            ic.ObjectByIndex(slotindex_mysapdialog) = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows hides the base Slot only when the reference is typed as S10_customerorder. A call
    ''' through a variable typed as Any reaches the base member instead of this one.
    ''' </summary>
    Public Shadows Function Slot() As S10_Slots_customerorder
        ' Every call creates a new S10_Slots_customerorder and passes it this instance's ic.
        Slot = New S10_Slots_customerorder(ic)
    End Function
End Class
