''' <summary>
''' Klasse til eksternt objekt: eban
''' </summary>
Public Class S10_eban
    Inherits NormeLor.Any

    ''' <summary>
    ''' S10classname ties this wrapper to the runtime class eban. Every name passed to IndexByName
    ''' below must be a slot of that class.
    ''' </summary>
    Public Sub New()
        ' The constructor sets only the class name. ic is not declared or assigned in this class,
        ' so it must already refer to an eban object before Initialize_slotindex or any property
        ' is used.
        S10classname = "eban"
    End Sub

    ''' <summary>
    ''' The indexes are Shared, so one set serves every eban instance and S10_Slots_eban. This
    ''' assumes the slot layout is the same for all eban objects. Before Initialize_slotindex runs,
    ''' each index is 0 and every property would use slot 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    ''' <summary>
    ''' These fields are Friend and Shared, so S10_Slots_eban reads them directly and any code in
    ''' the same assembly can overwrite them. One write changes the slot used by every wrapper at
    ''' once.
    ''' </summary>
    Friend Shared slotindex_banfn As Integer
    Friend Shared slotindex_bnfpo As Integer
    Friend Shared slotindex_bsart As Integer
    Friend Shared slotindex_bstyp As Integer
    Friend Shared slotindex_bsakz As Integer
    Friend Shared slotindex_loekz As Integer
    Friend Shared slotindex_statu As Integer
    Friend Shared slotindex_estkz As Integer
    Friend Shared slotindex_frgkz As Integer
    Friend Shared slotindex_frgzu As Integer
    Friend Shared slotindex_frgst As Integer
    Friend Shared slotindex_ekgrp As Integer
    Friend Shared slotindex_ernam As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_afnam As Integer
    Friend Shared slotindex_txz01 As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_ematn As Integer
    Friend Shared slotindex_werks As Integer
    ''' <summary>
    ''' The declaration order matches the lookup order and the property order, but nothing relies on
    ''' that. Each index is fetched by its own name, so a new field can be added anywhere in the
    ''' list.
    ''' </summary>
    Friend Shared slotindex_lgort As Integer
    Friend Shared slotindex_bednr As Integer
    Friend Shared slotindex_matkl As Integer
    Friend Shared slotindex_reswk As Integer
    Friend Shared slotindex_menge As Integer
    Friend Shared slotindex_meins As Integer
    Friend Shared slotindex_bumng As Integer
    Friend Shared slotindex_badat As Integer
    Friend Shared slotindex_lpein As Integer
    Friend Shared slotindex_lfdat As Integer
    Friend Shared slotindex_frgdt As Integer
    Friend Shared slotindex_webaz As Integer
    Friend Shared slotindex_ebakz As Integer
    Friend Shared slotindex_rsnum As Integer
    Friend Shared slotindex_sobkz As Integer
    Friend Shared slotindex_bmein As Integer
    Friend Shared slotindex_mng02 As Integer
    Friend Shared slotindex_dat01 As Integer
    Friend Shared slotindex_banpr As Integer
    ''' <summary>
    ''' These three get their own indexes from their own names. Their values are found independently
    ''' of matnr, banfn and meins, even though the names share a stem.
    ''' </summary>
    Friend Shared slotindex_matnr_out As Integer
    Friend Shared slotindex_banfn_out As Integer
    Friend Shared slotindex_meins_out As Integer
    ''' <summary>
    ''' Adding a field takes four matching parts: an index field here, a lookup line in
    ''' Initialize_slotindex, a typed property below, and a property in S10_Slots_eban. If one part
    ''' is left out, that field will use index 0 or will not be reachable.
    ''' </summary>
    Friend Shared slotindex_statustext As Integer
    ''' <summary>
    ''' Slots i objektet initialiseres
    ''' </summary>
    Public Sub Initialize_slotindex()
        ' Run this once before any property or Slot() is used, on an instance whose ic already
        ' refers to a runtime eban. Running it again overwrites the shared indexes with those
        ' found on that object.
        slotindex_mandt = ic.IndexByName("mandt")
        ' Each line looks up one name on its own, and no lookup feeds another, so the lines can be
        ' put in any order. A misspelt name still compiles, and only what IndexByName does at run
        ' time shows the mistake.
        slotindex_banfn = ic.IndexByName("banfn")
        slotindex_bnfpo = ic.IndexByName("bnfpo")
        slotindex_bsart = ic.IndexByName("bsart")
        slotindex_bstyp = ic.IndexByName("bstyp")
        slotindex_bsakz = ic.IndexByName("bsakz")
        slotindex_loekz = ic.IndexByName("loekz")
        slotindex_statu = ic.IndexByName("statu")
        slotindex_estkz = ic.IndexByName("estkz")
        slotindex_frgkz = ic.IndexByName("frgkz")
        slotindex_frgzu = ic.IndexByName("frgzu")
        slotindex_frgst = ic.IndexByName("frgst")
        slotindex_ekgrp = ic.IndexByName("ekgrp")
        slotindex_ernam = ic.IndexByName("ernam")
        ' Worked example: if IndexByName returned 14 for erdat, the erdat property would call
        ' DateByIndex(14) and Slot().erdat would return SlotByIndex(14). Both views then work on
        ' the same slot.
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_afnam = ic.IndexByName("afnam")
        slotindex_txz01 = ic.IndexByName("txz01")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_ematn = ic.IndexByName("ematn")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_lgort = ic.IndexByName("lgort")
        slotindex_bednr = ic.IndexByName("bednr")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_reswk = ic.IndexByName("reswk")
        ' menge is looked up exactly like the String fields. Its Decimal type comes only from the
        ' accessor its property calls, not from anything in this lookup.
        slotindex_menge = ic.IndexByName("menge")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_bumng = ic.IndexByName("bumng")
        slotindex_badat = ic.IndexByName("badat")
        slotindex_lpein = ic.IndexByName("lpein")
        slotindex_lfdat = ic.IndexByName("lfdat")
        slotindex_frgdt = ic.IndexByName("frgdt")
        slotindex_webaz = ic.IndexByName("webaz")
        slotindex_ebakz = ic.IndexByName("ebakz")
        slotindex_rsnum = ic.IndexByName("rsnum")
        slotindex_sobkz = ic.IndexByName("sobkz")
        slotindex_bmein = ic.IndexByName("bmein")
        slotindex_mng02 = ic.IndexByName("mng02")
        slotindex_dat01 = ic.IndexByName("dat01")
        slotindex_banpr = ic.IndexByName("banpr")
        ' Each name is passed as a whole string, so "matnr_out" yields its own index and is never
        ' matched by the shorter "matnr" lookup above.
        slotindex_matnr_out = ic.IndexByName("matnr_out")
        slotindex_banfn_out = ic.IndexByName("banfn_out")
        slotindex_meins_out = ic.IndexByName("meins_out")
        ' A new field's lookup can sit anywhere in this method, as long as the method runs before
        ' that field's property or slot is used.
        slotindex_statustext = ic.IndexByName("statustext")

    End Sub


    ''' <summary>
    ''' Each property reads or writes straight through to ic by index on every call. This class
    ''' keeps no copy of the value.
    ''' </summary>
    Public Property mandt() As String
        Get
            ' mandt is looked up first, but that does not make its index 0. Only the value an
            ' index has before any lookup is 0.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ' The Set passes value on unchanged. Nothing, empty or very long strings reach
            ' StringByIndex exactly as given, because no check is made here.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property


    Public Property banfn() As String
        Get
            ' Reading and then writing the same property makes two separate calls on ic. Nothing
            ' in this class ties the two calls together, so another writer can change the slot
            ' between them.
            Return ic.StringByIndex(slotindex_banfn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_banfn) = value
        End Set
    End Property


    Public Property bnfpo() As String
        Get
            ' bnfpo is typed String here, so any arithmetic or numeric sort on it needs a
            ' conversion by the caller.
            Return ic.StringByIndex(slotindex_bnfpo)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bnfpo) = value
        End Set
    End Property


    Public Property bsart() As String
        Get
            Return ic.StringByIndex(slotindex_bsart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bsart) = value
        End Set
    End Property


    Public Property bstyp() As String
        Get
            ' Code for a String field uses the same two calls, StringByIndex to read and
            ' StringByIndex to write, with only the shared index changing. A new String field can
            ' be copied from any of them.
            Return ic.StringByIndex(slotindex_bstyp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstyp) = value
        End Set
    End Property


    Public Property bsakz() As String
        Get
            Return ic.StringByIndex(slotindex_bsakz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bsakz) = value
        End Set
    End Property


    Public Property loekz() As String
        Get
            ' loekz is typed String, so any test of its content is done by the caller on the
            ' returned text.
            Return ic.StringByIndex(slotindex_loekz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_loekz) = value
        End Set
    End Property


    Public Property statu() As String
        Get
            Return ic.StringByIndex(slotindex_statu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_statu) = value
        End Set
    End Property


    Public Property estkz() As String
        Get
            ' If estkz and frgkz ever shared an index, both properties would read and write the
            ' same slot, because each Get and Set uses only its index.
            Return ic.StringByIndex(slotindex_estkz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_estkz) = value
        End Set
    End Property


    Public Property frgkz() As String
        Get
            Return ic.StringByIndex(slotindex_frgkz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_frgkz) = value
        End Set
    End Property


    Public Property frgzu() As String
        Get
            Return ic.StringByIndex(slotindex_frgzu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_frgzu) = value
        End Set
    End Property


    Public Property frgst() As String
        Get
            ' The Set replaces whatever the slot held. There is no compare and no change notice in
            ' this class, so writing the same value twice makes two calls to ic.
            Return ic.StringByIndex(slotindex_frgst)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_frgst) = value
        End Set
    End Property


    Public Property ekgrp() As String
        Get
            Return ic.StringByIndex(slotindex_ekgrp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ekgrp) = value
        End Set
    End Property


    Public Property ernam() As String
        Get
            ' ernam is read and written as plain text; no lookup or conversion of its content
            ' happens here.
            Return ic.StringByIndex(slotindex_ernam)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property


    ''' <summary>
    ''' erdat, badat, lfdat, frgdt and dat01 go through DateByIndex. The Get and Set of such a
    ''' property must use the same accessor if the type is ever changed.
    ''' </summary>
    Public Property erdat() As Date
        Get
            ' DateByIndex returns a Date, which is a value type, so this Get never hands back
            ' Nothing. What an empty slot turns into is decided by DateByIndex.
            Return ic.DateByIndex(slotindex_erdat)
        End Get
        Set(ByVal value As Date)
            ' Assigning Nothing to a Date property passes Date's default value, 1 January of year
            ' 1 at midnight, because VB turns Nothing into the zero value of a value type.
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property


    Public Property afnam() As String
        Get
            Return ic.StringByIndex(slotindex_afnam)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_afnam) = value
        End Set
    End Property


    Public Property txz01() As String
        Get
            Return ic.StringByIndex(slotindex_txz01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_txz01) = value
        End Set
    End Property


    Public Property matnr() As String
        Get
            ' matnr and matnr_out have two indexes and two properties. Writing matnr here leaves
            ' the matnr_out slot untouched.
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property


    Public Property ematn() As String
        Get
            Return ic.StringByIndex(slotindex_ematn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ematn) = value
        End Set
    End Property


    Public Property werks() As String
        Get
            ' The getter returns the text unchanged, so case, padding and length are whatever the
            ' slot holds.
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property


    Public Property lgort() As String
        Get
            Return ic.StringByIndex(slotindex_lgort)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgort) = value
        End Set
    End Property


    Public Property bednr() As String
        Get
            Return ic.StringByIndex(slotindex_bednr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bednr) = value
        End Set
    End Property


    Public Property matkl() As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(ByVal value As String)
            ' The Set writes the value even if it is empty. Clearing a field this way stores an
            ' empty string rather than removing anything.
            ic.StringByIndex(slotindex_matkl) = value
        End Set
    End Property


    Public Property reswk() As String
        Get
            Return ic.StringByIndex(slotindex_reswk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_reswk) = value
        End Set
    End Property


    ''' <summary>
    ''' menge, bumng, webaz and mng02 go through DecimalByIndex. All other fields of this class are
    ''' read and written as String.
    ''' </summary>
    Public Property menge() As Decimal
        Get
            ' Decimal is a value type, so this Get always returns a number and never Nothing.
            ' Through this property alone, an unset slot looks like whatever DecimalByIndex gives
            ' for it.
            Return ic.DecimalByIndex(slotindex_menge)
        End Get
        Set(ByVal value As Decimal)
            ' The value goes to DecimalByIndex as is; any rounding or change of scale is left to
            ' that call.
            ic.DecimalByIndex(slotindex_menge) = value
        End Set
    End Property


    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property


    Public Property bumng() As Decimal
        Get
            ' bumng uses the same Decimal accessors as menge. Arithmetic between the two can be
            ' done on the returned values without any conversion.
            Return ic.DecimalByIndex(slotindex_bumng)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_bumng) = value
        End Set
    End Property


    Public Property badat() As Date
        Get
            ' badat is a Date property, so a caller comparing it with lpein must convert one of
            ' them, since lpein is a String.
            Return ic.DateByIndex(slotindex_badat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_badat) = value
        End Set
    End Property


    ''' <summary>
    ''' lpein is read and written as a String, not a Date, so callers handle its format themselves.
    ''' </summary>
    Public Property lpein() As String
        Get
            Return ic.StringByIndex(slotindex_lpein)
        End Get
        Set(ByVal value As String)
            ' Because the type is String, the compiler accepts any text here, including text that
            ' is not a date at all.
            ic.StringByIndex(slotindex_lpein) = value
        End Set
    End Property


    Public Property lfdat() As Date
        Get
            Return ic.DateByIndex(slotindex_lfdat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_lfdat) = value
        End Set
    End Property


    Public Property frgdt() As Date
        Get
            Return ic.DateByIndex(slotindex_frgdt)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_frgdt) = value
        End Set
    End Property


    Public Property webaz() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_webaz)
        End Get
        Set(ByVal value As Decimal)
            ' webaz is read as a Decimal, so fractional values pass through; nothing here rounds
            ' them to whole numbers.
            ic.DecimalByIndex(slotindex_webaz) = value
        End Set
    End Property


    Public Property ebakz() As String
        Get
            Return ic.StringByIndex(slotindex_ebakz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ebakz) = value
        End Set
    End Property


    Public Property rsnum() As String
        Get
            Return ic.StringByIndex(slotindex_rsnum)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_rsnum) = value
        End Set
    End Property


    Public Property sobkz() As String
        Get
            ' sobkz is plain text. Any code testing it for a particular value compares strings, so
            ' case and spaces matter.
            Return ic.StringByIndex(slotindex_sobkz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sobkz) = value
        End Set
    End Property


    Public Property bmein() As String
        Get
            Return ic.StringByIndex(slotindex_bmein)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bmein) = value
        End Set
    End Property


    Public Property mng02() As Decimal
        Get
            ' mng02 is one of the Decimal fields. Its value is independent of menge, because each
            ' reads its own index.
            Return ic.DecimalByIndex(slotindex_mng02)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_mng02) = value
        End Set
    End Property


    Public Property dat01() As Date
        Get
            Return ic.DateByIndex(slotindex_dat01)
        End Get
        Set(ByVal value As Date)
            ' Like the other Date fields, dat01 cannot be set to "no date" through this property.
            ' Nothing becomes Date's default value on the way in.
            ic.DateByIndex(slotindex_dat01) = value
        End Set
    End Property


    Public Property banpr() As String
        Get
            ' banpr is typed String, so comparing it with other values is a string comparison
            ' unless the caller converts it.
            Return ic.StringByIndex(slotindex_banpr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_banpr) = value
        End Set
    End Property


    ''' <summary>
    ''' matnr_out, banfn_out and meins_out are separate slots from matnr, banfn and meins. Setting
    ''' one here never changes the other.
    ''' </summary>
    Public Property matnr_out() As String
        Get
            Return ic.StringByIndex(slotindex_matnr_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr_out) = value
        End Set
    End Property


    Public Property banfn_out() As String
        Get
            Return ic.StringByIndex(slotindex_banfn_out)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_banfn_out) = value
        End Set
    End Property


    Public Property meins_out() As String
        Get
            Return ic.StringByIndex(slotindex_meins_out)
        End Get
        Set(ByVal value As String)
            ' The Set writes only meins_out's slot. Code that wants meins and meins_out to match
            ' has to set both.
            ic.StringByIndex(slotindex_meins_out) = value
        End Set
    End Property


    ''' <summary>
    ''' statustext is an ordinary String slot. It is not built from statu in this class.
    ''' </summary>
    Public Property statustext() As String
        Get
            ' Returns the current text of the slot each time it is read. Changes made to statu are
            ' not reflected here unless something writes this slot too.
            Return ic.StringByIndex(slotindex_statustext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_statustext) = value
        End Set
    End Property


    ''' <summary>
    ''' Each call builds a new S10_Slots_eban on this object's ic. The slot wrapper reads the same
    ''' shared indexes, so Initialize_slotindex must have run first.
    ''' </summary>
    Public Function Slot() As S10_Slots_eban
        ' Each call makes a separate wrapper holding the ic this object has at that moment. If
        ' this object's ic changes later, wrappers made earlier keep the old reference.
        Slot = New S10_Slots_eban(ic)
    End Function


End Class



''' <summary>
''' Klasse til slots: eban
''' </summary>
Public Class S10_Slots_eban
    ''' <summary>
    ''' Holds the runtime object that the slot properties read from. It is public and can be
    ''' reassigned, and later reads then use the new object.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The constructor keeps the given object as is. If Nothing is passed, it is stored, and the
    ''' first property call would then throw a NullReferenceException on ic.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each property returns the slot by index and not its value, which lets screens bind to the
    ''' field itself. The indexes come from S10_eban's shared fields.
    ''' </summary>
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            ' Unlike S10_eban, this class has no typed Get or Set. Callers read or write the value
            ' through the returned Slot object.
            Return ic.SlotByIndex(S10_eban.slotindex_mandt)
        End Get
    End Property


    Public ReadOnly Property banfn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_banfn)
        End Get
    End Property


    Public ReadOnly Property bnfpo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bnfpo)
        End Get
    End Property


    Public ReadOnly Property bsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bsart)
        End Get
    End Property


    Public ReadOnly Property bstyp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bstyp)
        End Get
    End Property


    Public ReadOnly Property bsakz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bsakz)
        End Get
    End Property


    Public ReadOnly Property loekz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_loekz)
        End Get
    End Property


    Public ReadOnly Property statu As NormeLor.Slot
        Get
            ' statu and statustext return two different slots, since each uses its own shared
            ' index.
            Return ic.SlotByIndex(S10_eban.slotindex_statu)
        End Get
    End Property


    Public ReadOnly Property estkz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_estkz)
        End Get
    End Property


    Public ReadOnly Property frgkz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_frgkz)
        End Get
    End Property


    Public ReadOnly Property frgzu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_frgzu)
        End Get
    End Property


    Public ReadOnly Property frgst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_frgst)
        End Get
    End Property


    Public ReadOnly Property ekgrp As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_ekgrp)
        End Get
    End Property


    Public ReadOnly Property ernam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_ernam)
        End Get
    End Property


    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            ' The slot returned is the same whatever type the matching S10_eban property uses; the
            ' Date typing lives only there.
            Return ic.SlotByIndex(S10_eban.slotindex_erdat)
        End Get
    End Property


    Public ReadOnly Property afnam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_afnam)
        End Get
    End Property


    Public ReadOnly Property txz01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_txz01)
        End Get
    End Property


    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_matnr)
        End Get
    End Property


    Public ReadOnly Property ematn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_ematn)
        End Get
    End Property


    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_werks)
        End Get
    End Property


    Public ReadOnly Property lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_lgort)
        End Get
    End Property


    Public ReadOnly Property bednr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bednr)
        End Get
    End Property


    Public ReadOnly Property matkl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_matkl)
        End Get
    End Property


    Public ReadOnly Property reswk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_reswk)
        End Get
    End Property


    Public ReadOnly Property menge As NormeLor.Slot
        Get
            ' menge comes back as a Slot like every other field here. Only S10_eban.menge applies
            ' the Decimal accessor.
            Return ic.SlotByIndex(S10_eban.slotindex_menge)
        End Get
    End Property


    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_meins)
        End Get
    End Property


    Public ReadOnly Property bumng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bumng)
        End Get
    End Property


    Public ReadOnly Property badat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_badat)
        End Get
    End Property


    Public ReadOnly Property lpein As NormeLor.Slot
        Get
            ' lpein comes back as a Slot like the others; the String typing of lpein applies only
            ' in S10_eban.
            Return ic.SlotByIndex(S10_eban.slotindex_lpein)
        End Get
    End Property


    Public ReadOnly Property lfdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_lfdat)
        End Get
    End Property


    Public ReadOnly Property frgdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_frgdt)
        End Get
    End Property


    Public ReadOnly Property webaz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_webaz)
        End Get
    End Property


    Public ReadOnly Property ebakz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_ebakz)
        End Get
    End Property


    Public ReadOnly Property rsnum As NormeLor.Slot
        Get
            ' Each property calls SlotByIndex anew, so reading it twice makes two calls on ic.
            Return ic.SlotByIndex(S10_eban.slotindex_rsnum)
        End Get
    End Property


    Public ReadOnly Property sobkz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_sobkz)
        End Get
    End Property


    Public ReadOnly Property bmein As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_bmein)
        End Get
    End Property


    Public ReadOnly Property mng02 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_mng02)
        End Get
    End Property


    Public ReadOnly Property dat01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_dat01)
        End Get
    End Property


    Public ReadOnly Property banpr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_banpr)
        End Get
    End Property


    Public ReadOnly Property matnr_out As NormeLor.Slot
        Get
            ' matnr_out returns the slot at its own index. Keeping it in line with matnr is left
            ' to whatever code uses both.
            Return ic.SlotByIndex(S10_eban.slotindex_matnr_out)
        End Get
    End Property


    Public ReadOnly Property banfn_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_banfn_out)
        End Get
    End Property


    Public ReadOnly Property meins_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_eban.slotindex_meins_out)
        End Get
    End Property


    Public ReadOnly Property statustext As NormeLor.Slot
        Get
            ' A new field's slot property would follow this one and must read the new shared index
            ' from S10_eban rather than keep an index of its own.
            Return ic.SlotByIndex(S10_eban.slotindex_statustext)
        End Get
    End Property


End Class
