Option Explicit On
Imports NormeLor
Imports System.Web.UI.WebControls
''' <summary>
''' A Class for working with the SAP table: knvv
''' </summary>
Public Class S10_knvv : Inherits Any
#Region "member variables"
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
    ''' <summary>
    ''' A separate set of 47 Shared indices, resolved per class and not reusable for komv or knvp
    ''' even where a column name repeats. All stay 0 until Initialize_slotindex runs, and until then
    ''' every property and slot reads and writes slot 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    ''' <summary>
    ''' kunnr, vkorg, vtweg and spart follow the same pattern as mandt. Each field is assigned by
    ''' one line of Initialize_slotindex and read by a property of the same name in S10_knvv and in
    ''' S10_Slots_knvv.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    ''' <summary>
    ''' Only a position is stored here, never a value or a type. Whether a column is read as text,
    ''' Date or Decimal is decided by the property that uses the position.
    ''' </summary>
    Friend Shared slotindex_ernam As Integer
    ''' <summary>
    ''' The erdat position is handed to DateByIndex rather than StringByIndex. A change to this
    ''' column's type is made in the typed property; this field stays an Integer either way.
    ''' </summary>
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_begru As Integer
    Friend Shared slotindex_loevm As Integer
    Friend Shared slotindex_versg As Integer
    ''' <summary>
    ''' cassd, loevm, aufsd, lifsd, faksd, klabc and vkbur each have a second index further down for
    ''' their _html column. Moving one of a pair does not move the other.
    ''' </summary>
    Friend Shared slotindex_cassd As Integer
    Friend Shared slotindex_aufsd As Integer
    Friend Shared slotindex_kalks As Integer
    Friend Shared slotindex_kdgrp As Integer
    Friend Shared slotindex_bzirk As Integer
    Friend Shared slotindex_konda As Integer
    Friend Shared slotindex_pltyp As Integer
    Friend Shared slotindex_inco1 As Integer
    Friend Shared slotindex_inco2 As Integer
    Friend Shared slotindex_lifsd As Integer
    Friend Shared slotindex_autlf As Integer
    ''' <summary>
    ''' antlf's position feeds DecimalByIndex. Nothing in this field records that; it is an ordinary
    ''' Integer like its neighbours autlf and kztlf.
    ''' </summary>
    Friend Shared slotindex_antlf As Integer
    Friend Shared slotindex_kztlf As Integer
    Friend Shared slotindex_lprio As Integer
    Friend Shared slotindex_eikto As Integer
    Friend Shared slotindex_vsbed As Integer
    Friend Shared slotindex_faksd As Integer
    Friend Shared slotindex_perfk As Integer
    Friend Shared slotindex_perrl As Integer
    ''' <summary>
    ''' The fields are Shared, so every S10_knvv and every S10_Slots_knvv object reads the same 47
    ''' values. Assigning one changes the position that all of them address.
    ''' </summary>
    Friend Shared slotindex_waers As Integer
    Friend Shared slotindex_klabc As Integer
    Friend Shared slotindex_ktgrd As Integer
    Friend Shared slotindex_zterm As Integer
    Friend Shared slotindex_vkgrp As Integer
    ''' <summary>
    ''' Friend lets S10_Slots_knvv read these from outside the class. It also lets any code in the
    ''' same assembly assign them, although within this class only Initialize_slotindex does.
    ''' </summary>
    Friend Shared slotindex_vkbur As Integer
    Friend Shared slotindex_kvgr1 As Integer
    Friend Shared slotindex_kvgr2 As Integer
    Friend Shared slotindex_kvgr3 As Integer
    Friend Shared slotindex_kvgr4 As Integer
    ''' <summary>
    ''' kvgr5 is the last of the 40 base columns. The seven _html indices follow in the same order
    ''' here, in Initialize_slotindex and in both property lists, but the order carries no meaning
    ''' because each field is assigned by name.
    ''' </summary>
    Friend Shared slotindex_kvgr5 As Integer
    ''' <summary>
    ''' The seven _html indices name columns of their own beside vkbur, klabc, cassd, loevm, aufsd,
    ''' lifsd and faksd. Nothing in this class copies a value between a base column and its _html
    ''' partner.
    ''' </summary>
    Friend Shared slotindex_vkbur_html As Integer
    ''' <summary>
    ''' klabc_html is looked up by its own name rather than worked out from klabc's index, so the
    ''' two positions need not be adjacent.
    ''' </summary>
    Friend Shared slotindex_klabc_html As Integer
    Friend Shared slotindex_cassd_html As Integer
    Friend Shared slotindex_loevm_html As Integer
    Friend Shared slotindex_aufsd_html As Integer
    Friend Shared slotindex_lifsd_html As Integer
    ''' <summary>
    ''' The class keeps no per-instance fields of its own. All column data sits in the inherited ic,
    ''' and these Shared integers only say where in it each column lives.
    ''' </summary>
    Friend Shared slotindex_faksd_html As Integer
#Enable Warning BC40008 ' Der Typ oder das Member ist veraltet.
#End Region

    ''' <summary>
    ''' Only the table name, without the S10_ prefix, is handed to the base class.
    ''' </summary>
    Public Sub New()
        ' Only S10classname is set. The constructor does not call Initialize_slotindex, so a fresh
        ' object still addresses slot 0 for every column until that method has run on some
        ' instance.
        MyBase.S10classname = "knvv"
    End Sub
    ''' <summary>
    ''' Must run after ic is bound and before any property or Slot() is used. A call through any
    ''' instance resets the indices for every knvv object. A new column needs four matching edits: a
    ''' Shared index, a line here, a property below and a slot in S10_Slots_knvv. A missed line
    ''' leaves that index at 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Each string must match the column name exactly. A misspelt name stores whatever
        ' IndexByName returns, and the property then addresses that slot.
        slotindex_mandt = ic.IndexByName("mandt")
        ' Each line is a separate lookup, so the lines may run in any order. If IndexByName throws
        ' partway through, the indices already assigned keep their new values and the later ones
        ' keep their previous values.
        slotindex_kunnr = ic.IndexByName("kunnr")
        ' Example: if IndexByName("vkorg") returns 2, the vkorg property then reads and writes
        ' ic.StringByIndex(2), and S10_Slots_knvv.vkorg returns ic.SlotByIndex(2).
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_ernam = ic.IndexByName("ernam")
        ' erdat is looked up like any text column. The lookup does not check that the erdat
        ' property later treats this position as a Date.
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_begru = ic.IndexByName("begru")
        ' loevm is resolved here. Its _html partner is resolved separately in the block at the end
        ' of this method.
        slotindex_loevm = ic.IndexByName("loevm")
        slotindex_versg = ic.IndexByName("versg")
        slotindex_cassd = ic.IndexByName("cassd")
        slotindex_aufsd = ic.IndexByName("aufsd")
        slotindex_kalks = ic.IndexByName("kalks")
        slotindex_kdgrp = ic.IndexByName("kdgrp")
        slotindex_bzirk = ic.IndexByName("bzirk")
        slotindex_konda = ic.IndexByName("konda")
        slotindex_pltyp = ic.IndexByName("pltyp")
        slotindex_inco1 = ic.IndexByName("inco1")
        slotindex_inco2 = ic.IndexByName("inco2")
        slotindex_lifsd = ic.IndexByName("lifsd")
        slotindex_autlf = ic.IndexByName("autlf")
        ' antlf is resolved by name only. Nothing here checks that the slot at the returned
        ' position holds a Decimal.
        slotindex_antlf = ic.IndexByName("antlf")
        slotindex_kztlf = ic.IndexByName("kztlf")
        slotindex_lprio = ic.IndexByName("lprio")
        slotindex_eikto = ic.IndexByName("eikto")
        slotindex_vsbed = ic.IndexByName("vsbed")
        slotindex_faksd = ic.IndexByName("faksd")
        slotindex_perfk = ic.IndexByName("perfk")
        slotindex_perrl = ic.IndexByName("perrl")
        slotindex_waers = ic.IndexByName("waers")
        slotindex_klabc = ic.IndexByName("klabc")
        slotindex_ktgrd = ic.IndexByName("ktgrd")
        slotindex_zterm = ic.IndexByName("zterm")
        slotindex_vkgrp = ic.IndexByName("vkgrp")
        slotindex_vkbur = ic.IndexByName("vkbur")
        ' kvgr1 to kvgr5 are looked up one by one rather than in a loop, so a further numbered
        ' column needs its own line like any other.
        slotindex_kvgr1 = ic.IndexByName("kvgr1")
        slotindex_kvgr2 = ic.IndexByName("kvgr2")
        slotindex_kvgr3 = ic.IndexByName("kvgr3")
        slotindex_kvgr4 = ic.IndexByName("kvgr4")
        slotindex_kvgr5 = ic.IndexByName("kvgr5")
        ' The _html names are resolved like any other column. A base column and its _html partner
        ' get separate indices, so each needs its own line here.
        slotindex_vkbur_html = ic.IndexByName("vkbur_html")
        slotindex_klabc_html = ic.IndexByName("klabc_html")
        slotindex_cassd_html = ic.IndexByName("cassd_html")
        slotindex_loevm_html = ic.IndexByName("loevm_html")
        slotindex_aufsd_html = ic.IndexByName("aufsd_html")
        slotindex_lifsd_html = ic.IndexByName("lifsd_html")
        ' Nothing is returned and no check follows the last lookup, so an unresolved name shows up
        ' only later, when its property is used.
        slotindex_faksd_html = ic.IndexByName("faksd_html")
    End Sub

#Region "fields of table knvv"
    ''' <summary>
    ''' Each String property passes values straight through. The getter returns what StringByIndex
    ''' yields for the stored position, and the setter passes the value on with no trimming, length
    ''' check or Nothing check in this class.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ' Only the position is Shared; the value goes into this object's own ic. Two S10_knvv
            ' objects with different ic objects therefore keep separate data at the same position.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    ''' <summary>
    ''' No property in this class is ReadOnly, so mandt and kunnr can be overwritten like any other
    ''' column.
    ''' </summary>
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
    Public Property ernam() As String
        Get
            Return ic.StringByIndex(slotindex_ernam)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property
    ''' <summary>
    ''' erdat is the only Date column and goes through DateByIndex in both directions.
    ''' </summary>
    Public Property erdat() As Date
        Get
            ' The getter returns whatever Date DateByIndex produces. This class adds no handling
            ' for an empty or missing date.
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(ByVal value As Date)
            ' Me.ic names the same inherited member as the bare ic used everywhere else; the
            ' qualifier changes nothing.
            Me.ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property
    Public Property begru() As String
        Get
            Return ic.StringByIndex(slotindex_begru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_begru) = value
        End Set
    End Property
    Public Property loevm() As String
        Get
            Return ic.StringByIndex(slotindex_loevm)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_loevm) = value
        End Set
    End Property
    Public Property versg() As String
        Get
            Return ic.StringByIndex(slotindex_versg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_versg) = value
        End Set
    End Property
    Public Property cassd() As String
        Get
            Return ic.StringByIndex(slotindex_cassd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_cassd) = value
        End Set
    End Property
    Public Property aufsd() As String
        Get
            Return ic.StringByIndex(slotindex_aufsd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufsd) = value
        End Set
    End Property
    Public Property kalks() As String
        Get
            Return ic.StringByIndex(slotindex_kalks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kalks) = value
        End Set
    End Property
    Public Property kdgrp() As String
        Get
            Return ic.StringByIndex(slotindex_kdgrp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kdgrp) = value
        End Set
    End Property
    Public Property bzirk() As String
        Get
            Return ic.StringByIndex(slotindex_bzirk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bzirk) = value
        End Set
    End Property
    Public Property konda() As String
        Get
            Return ic.StringByIndex(slotindex_konda)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_konda) = value
        End Set
    End Property
    Public Property pltyp() As String
        Get
            Return ic.StringByIndex(slotindex_pltyp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pltyp) = value
        End Set
    End Property
    ''' <summary>
    ''' inco1 and inco2 are two separate text columns with their own indices. Nothing in this class
    ''' combines them or checks them as a pair.
    ''' </summary>
    Public Property inco1() As String
        Get
            Return ic.StringByIndex(slotindex_inco1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_inco1) = value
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
    Public Property lifsd() As String
        Get
            Return ic.StringByIndex(slotindex_lifsd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lifsd) = value
        End Set
    End Property
    Public Property autlf() As String
        Get
            Return ic.StringByIndex(slotindex_autlf)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_autlf) = value
        End Set
    End Property
    ''' <summary>
    ''' antlf is the only Decimal column in knvv. The neighbouring autlf and kztlf are handled as
    ''' text.
    ''' </summary>
    Public Property antlf() As Decimal
        Get
            ' Decimal is a value type, so this getter cannot return Nothing. What an empty slot
            ' yields is decided by DecimalByIndex.
            Return ic.DecimalByIndex(slotindex_antlf)
        End Get
        Set(ByVal value As Decimal)
            ' The Decimal is passed on as it is. Any scale or rounding rule for antlf lives in
            ' DecimalByIndex, not here.
            ic.DecimalByIndex(slotindex_antlf) = value
        End Set
    End Property
    Public Property kztlf() As String
        Get
            Return ic.StringByIndex(slotindex_kztlf)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kztlf) = value
        End Set
    End Property
    Public Property lprio() As String
        Get
            Return ic.StringByIndex(slotindex_lprio)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lprio) = value
        End Set
    End Property
    Public Property eikto() As String
        Get
            Return ic.StringByIndex(slotindex_eikto)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_eikto) = value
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
    Public Property faksd() As String
        Get
            Return ic.StringByIndex(slotindex_faksd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_faksd) = value
        End Set
    End Property
    Public Property perfk() As String
        Get
            Return ic.StringByIndex(slotindex_perfk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_perfk) = value
        End Set
    End Property
    Public Property perrl() As String
        Get
            Return ic.StringByIndex(slotindex_perrl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_perrl) = value
        End Set
    End Property
    ''' <summary>
    ''' waers is handled as free text. No list of allowed values is checked here.
    ''' </summary>
    Public Property waers() As String
        Get
            Return ic.StringByIndex(slotindex_waers)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waers) = value
        End Set
    End Property
    Public Property klabc() As String
        Get
            Return ic.StringByIndex(slotindex_klabc)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_klabc) = value
        End Set
    End Property
    Public Property ktgrd() As String
        Get
            Return ic.StringByIndex(slotindex_ktgrd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktgrd) = value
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
    Public Property vkgrp() As String
        Get
            Return ic.StringByIndex(slotindex_vkgrp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkgrp) = value
        End Set
    End Property
    ''' <summary>
    ''' vkbur returns the base column only. The display variant has its own property, vkbur_html,
    ''' further down.
    ''' </summary>
    Public Property vkbur() As String
        Get
            Return ic.StringByIndex(slotindex_vkbur)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkbur) = value
        End Set
    End Property
    ''' <summary>
    ''' kvgr1 to kvgr5 are five independent text slots with identical handling. Writing one leaves
    ''' the others unchanged.
    ''' </summary>
    Public Property kvgr1() As String
        Get
            Return ic.StringByIndex(slotindex_kvgr1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kvgr1) = value
        End Set
    End Property
    Public Property kvgr2() As String
        Get
            Return ic.StringByIndex(slotindex_kvgr2)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kvgr2) = value
        End Set
    End Property
    Public Property kvgr3() As String
        Get
            Return ic.StringByIndex(slotindex_kvgr3)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kvgr3) = value
        End Set
    End Property
    Public Property kvgr4() As String
        Get
            Return ic.StringByIndex(slotindex_kvgr4)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kvgr4) = value
        End Set
    End Property
    Public Property kvgr5() As String
        Get
            Return ic.StringByIndex(slotindex_kvgr5)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kvgr5) = value
        End Set
    End Property
    ''' <summary>
    ''' The _html properties are plain text. Setting one leaves its base column untouched, and
    ''' setting the base column leaves the _html value as it was.
    ''' </summary>
    Public Property vkbur_html() As String
        Get
            ' The getter returns the stored _html text without building it from vkbur. It shows
            ' only what was last written to its own slot.
            Return ic.StringByIndex(slotindex_vkbur_html)
        End Get
        Set(ByVal value As String)
            ' The value goes to the _html slot exactly as given.
            ic.StringByIndex(slotindex_vkbur_html) = value
        End Set
    End Property
    Public Property klabc_html() As String
        Get
            Return ic.StringByIndex(slotindex_klabc_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_klabc_html) = value
        End Set
    End Property
    Public Property cassd_html() As String
        Get
            Return ic.StringByIndex(slotindex_cassd_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_cassd_html) = value
        End Set
    End Property
    Public Property loevm_html() As String
        Get
            Return ic.StringByIndex(slotindex_loevm_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_loevm_html) = value
        End Set
    End Property
    Public Property aufsd_html() As String
        Get
            Return ic.StringByIndex(slotindex_aufsd_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_aufsd_html) = value
        End Set
    End Property
    Public Property lifsd_html() As String
        Get
            Return ic.StringByIndex(slotindex_lifsd_html)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lifsd_html) = value
        End Set
    End Property
    Public Property faksd_html() As String
        Get
            Return ic.StringByIndex(slotindex_faksd_html)
        End Get
        Set(ByVal value As String)
            ' faksd_html closes the typed properties. There are 47 of them, one for each Shared
            ' index.
            ic.StringByIndex(slotindex_faksd_html) = value
        End Set
    End Property
#End Region

#Region "function to access allways slot objects"
    ''' <summary>
    ''' Builds a new slot wrapper on every call around this object's ic, using the same shared
    ''' indices.
    ''' </summary>
    Public Function Slot() As S10_Slots_knvv
        ' The new wrapper receives this object's ic. Wrappers are not cached, so calling Slot()
        ' twice gives two separate wrapper objects over the same ic.
        Return New S10_Slots_knvv(Me.ic)
    End Function
#End Region

End Class
''' <summary>
''' Exposes each knvv column as a raw NormeLor.Slot for binding. It reads S10_knvv's Friend Shared
''' indices, so it only works within the same assembly and after Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_knvv
    ''' <summary>
    ''' Public and writable. Reassigning it redirects every property to another object while keeping
    ''' the knvv positions.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The constructor stores myic without checking it or looking anything up. Each slot is
    ''' therefore resolved only when its property is read, and whatever is passed, Nothing included,
    ''' is what every property uses.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "slots of table knvv"
    ''' <summary>
    ''' Each getter reads the current value of S10_knvv's Shared index on every access. A later call
    ''' to Initialize_slotindex therefore changes which slot an existing wrapper returns.
    ''' </summary>
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            ' Example: if slotindex_mandt is still 0 because Initialize_slotindex has not run,
            ' this returns ic.SlotByIndex(0), the same slot that every other unresolved property
            ' returns.
            Return ic.SlotByIndex(S10_knvv.slotindex_mandt)
        End Get
    End Property
    ''' <summary>
    ''' The slot properties have no setter. The wrapper hands out slots but cannot replace one.
    ''' </summary>
    Public ReadOnly Property kunnr() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property ernam() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_ernam)
        End Get
    End Property
    ''' <summary>
    ''' Returns the raw slot, not a Date. Any conversion is left to the slot or to the binding that
    ''' uses it.
    ''' </summary>
    Public ReadOnly Property erdat() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_erdat)
        End Get
    End Property
    Public ReadOnly Property begru() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_begru)
        End Get
    End Property
    Public ReadOnly Property loevm() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_loevm)
        End Get
    End Property
    Public ReadOnly Property versg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_versg)
        End Get
    End Property
    Public ReadOnly Property cassd() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_cassd)
        End Get
    End Property
    Public ReadOnly Property aufsd() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_aufsd)
        End Get
    End Property
    Public ReadOnly Property kalks() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kalks)
        End Get
    End Property
    Public ReadOnly Property kdgrp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kdgrp)
        End Get
    End Property
    Public ReadOnly Property bzirk() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_bzirk)
        End Get
    End Property
    Public ReadOnly Property konda() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_konda)
        End Get
    End Property
    Public ReadOnly Property pltyp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_pltyp)
        End Get
    End Property
    ''' <summary>
    ''' inco1 and inco2 come back as two separate slots, so a form that shows both binds each one on
    ''' its own.
    ''' </summary>
    Public ReadOnly Property inco1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_inco1)
        End Get
    End Property
    Public ReadOnly Property inco2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_inco2)
        End Get
    End Property
    Public ReadOnly Property lifsd() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_lifsd)
        End Get
    End Property
    Public ReadOnly Property autlf() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_autlf)
        End Get
    End Property
    ''' <summary>
    ''' Returns the raw slot for antlf, not the Decimal that the typed property yields.
    ''' </summary>
    Public ReadOnly Property antlf() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_antlf)
        End Get
    End Property
    Public ReadOnly Property kztlf() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kztlf)
        End Get
    End Property
    Public ReadOnly Property lprio() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_lprio)
        End Get
    End Property
    Public ReadOnly Property eikto() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_eikto)
        End Get
    End Property
    Public ReadOnly Property vsbed() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_vsbed)
        End Get
    End Property
    Public ReadOnly Property faksd() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_faksd)
        End Get
    End Property
    Public ReadOnly Property perfk() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_perfk)
        End Get
    End Property
    Public ReadOnly Property perrl() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_perrl)
        End Get
    End Property
    ''' <summary>
    ''' waers gives the raw slot of the free-text column. No value list or format comes with it.
    ''' </summary>
    Public ReadOnly Property waers() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_waers)
        End Get
    End Property
    Public ReadOnly Property klabc() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_klabc)
        End Get
    End Property
    Public ReadOnly Property ktgrd() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_ktgrd)
        End Get
    End Property
    Public ReadOnly Property zterm() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_zterm)
        End Get
    End Property
    Public ReadOnly Property vkgrp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_vkgrp)
        End Get
    End Property
    ''' <summary>
    ''' vkbur returns the base column's slot. The display text lives in vkbur_html at its own index.
    ''' </summary>
    Public ReadOnly Property vkbur() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_vkbur)
        End Get
    End Property
    ''' <summary>
    ''' kvgr1 to kvgr5 each read their own Shared index. A wrapper built before Initialize_slotindex
    ''' runs returns slot 0 for all five, and after it runs each returns its own slot.
    ''' </summary>
    Public ReadOnly Property kvgr1() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kvgr1)
        End Get
    End Property
    Public ReadOnly Property kvgr2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kvgr2)
        End Get
    End Property
    Public ReadOnly Property kvgr3() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kvgr3)
        End Get
    End Property
    Public ReadOnly Property kvgr4() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kvgr4)
        End Get
    End Property
    Public ReadOnly Property kvgr5() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_kvgr5)
        End Get
    End Property
    ''' <summary>
    ''' Each _html slot is distinct from its base column's slot, so binding one does not bind the
    ''' other.
    ''' </summary>
    Public ReadOnly Property vkbur_html() As NormeLor.Slot
        Get
            ' The _html slot is looked up through its own Shared index. It stays at slot 0 if the
            ' _html lines of Initialize_slotindex were skipped, even when vkbur itself is
            ' resolved.
            Return ic.SlotByIndex(S10_knvv.slotindex_vkbur_html)
        End Get
    End Property
    Public ReadOnly Property klabc_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_klabc_html)
        End Get
    End Property
    Public ReadOnly Property cassd_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_cassd_html)
        End Get
    End Property
    Public ReadOnly Property loevm_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_loevm_html)
        End Get
    End Property
    Public ReadOnly Property aufsd_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_aufsd_html)
        End Get
    End Property
    Public ReadOnly Property lifsd_html() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_knvv.slotindex_lifsd_html)
        End Get
    End Property
    Public ReadOnly Property faksd_html() As NormeLor.Slot
        Get
            ' faksd_html is the last slot. The wrapper exposes the same 47 columns as S10_knvv,
            ' each under the same name and read through the same Shared index.
            Return ic.SlotByIndex(S10_knvv.slotindex_faksd_html)
        End Get
    End Property
#End Region

End Class
