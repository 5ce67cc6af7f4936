''' <summary>
''' Typed wrappers over slot storage. Each S10_ class that inherits NormeLor.Any exposes named
''' fields as properties that read and write ic by a numeric index. Each S10_Slots_ class hands out
''' the NormeLor.Slot objects behind those same indexes. The indexes are Shared per class and filled
''' by Initialize_slotindex, which looks each field name up once through ic.IndexByName; every
''' accessor afterwards goes by index, with no name lookup. Initialize_slotindex therefore has to
''' run on one instance of a class before any property of that class or its S10_Slots_ partner is
''' used. Slot() joins the two halves by passing ic to a fresh S10_Slots_ object.
''' </summary>
Public Class S10_contacttext
    Inherits NormeLor.Any
    Sub New()
        ' In Visual Basic the constructor of NormeLor.Any runs before this line. Anything that
        ' constructor does cannot yet see this class name.
        S10classname = "contacttext"
    End Sub
    ''' <summary>
    ''' Shared fields hold one index per class, not per object, so the positions found once by
    ''' Initialize_slotindex serve every S10_contacttext and every S10_Slots_contacttext. Friend
    ''' scope lets the Slots class read them. Until Initialize_slotindex runs, each keeps the
    ''' Integer default 0.
    ''' </summary>
    Friend Shared slotindex_tdid As Integer
    Friend Shared slotindex_tdtitle As Integer
    Friend Shared slotindex_tdtext As Integer
    Friend Shared slotindex_tdlanguage As Integer
    ''' <summary>
    ''' contacttexts_input and contacttexts_output are looked up the same way as the string fields,
    ''' but their accessors go through FolderByIndex and have no setter.
    ''' </summary>
    Friend Shared slotindex_contacttexts_input As Integer
    Friend Shared slotindex_contacttexts_output As Integer
    ''' <summary>
    ''' Instance method that fills the Shared fields from this object's ic. It must run on one
    ''' instance before the first property read or write of either contacttext class. A later call
    ''' from another instance overwrites the values for all instances, which changes nothing only
    ''' while IndexByName gives the same positions for every contacttext object.
    ''' </summary>
    Sub Initialize_slotindex()
        ' Each literal has to match the slot name exactly as ic knows it, because whatever
        ' IndexByName returns for a name is stored without any check in this method.
        slotindex_tdid = ic.IndexByName("tdid")
        slotindex_tdtitle = ic.IndexByName("tdtitle")
        slotindex_tdtext = ic.IndexByName("tdtext")
        slotindex_tdlanguage = ic.IndexByName("tdlanguage")
        slotindex_contacttexts_input = ic.IndexByName("contacttexts_input")
        slotindex_contacttexts_output = ic.IndexByName("contacttexts_output")

    End Sub
    ''' <summary>
    ''' String fields read and write through StringByIndex with the cached index; the getter returns
    ''' its value by assigning to the property name, Visual Basic's implicit return value.
    ''' </summary>
    Public Property tdid() As String
        Get
            tdid = ic.StringByIndex(slotindex_tdid)
        End Get
        Set(ByVal value As String)
            ' The value goes to ic unchanged: Nothing stays Nothing, and this class does no
            ' trimming or length check.
            ic.StringByIndex(slotindex_tdid) = value
        End Set
    End Property
    Public Property tdtitle() As String
        Get
            tdtitle = ic.StringByIndex(slotindex_tdtitle)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdtitle) = value
        End Set
    End Property
    Public Property tdtext() As String
        Get
            tdtext = ic.StringByIndex(slotindex_tdtext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdtext) = value
        End Set
    End Property
    Public Property tdlanguage() As String
        Get
            tdlanguage = ic.StringByIndex(slotindex_tdlanguage)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_tdlanguage) = value
        End Set
    End Property
    ''' <summary>
    ''' No setter, so the Folder held at this index can be fetched through this property but not
    ''' replaced by it.
    ''' </summary>
    Public ReadOnly Property contacttexts_input() As NormeLor.Folder
        Get
            contacttexts_input = ic.FolderByIndex(slotindex_contacttexts_input)
        End Get
    End Property
    ''' <summary>
    ''' Uses the same FolderByIndex pattern as contacttexts_input but reads its own index, so the
    ''' two properties reach one slot only if IndexByName maps both names to the same position.
    ''' </summary>
    Public ReadOnly Property contacttexts_output() As NormeLor.Folder
        Get
            contacttexts_output = ic.FolderByIndex(slotindex_contacttexts_output)
        End Get
    End Property
    ''' <summary>
    ''' Creates a new S10_Slots_contacttext and hands it this object's ic on each call, so the
    ''' wrapper and these properties address the same slots; nothing is cached between calls.
    ''' </summary>
    Public Function Slot() As S10_Slots_contacttext
        Return New S10_Slots_contacttext(ic)
    End Function
End Class
''' <summary>
''' Slot-level twin of S10_contacttext for callers that need the NormeLor.Slot itself rather than
''' its value. It holds no indexes of its own: each getter reads the Friend Shared index on
''' S10_contacttext, so that class's Initialize_slotindex must have run first.
''' </summary>
Public Class S10_Slots_contacttext

    ''' <summary>
    ''' Public and writable: assigning another SmaragdObject here makes every getter below address
    ''' that object with the same Shared indexes.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Stores the argument as given; a Nothing argument is accepted here and only fails, with a
    ''' NullReferenceException, when a getter calls SlotByIndex on it.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' SlotByIndex is called on every read, and this wrapper keeps no Slot object.
    ''' </summary>
    Public ReadOnly Property tdid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_tdid)
        End Get
    End Property
    Public ReadOnly Property tdtitle As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_tdtitle)
        End Get
    End Property
    Public ReadOnly Property tdtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_tdtext)
        End Get
    End Property
    Public ReadOnly Property tdlanguage As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_tdlanguage)
        End Get
    End Property
    ''' <summary>
    ''' Returned as a plain NormeLor.Slot, not through the Folder-typed path that
    ''' S10_contacttext.contacttexts_input uses.
    ''' </summary>
    Public ReadOnly Property contacttexts_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_contacttexts_input)
        End Get
    End Property
    Public ReadOnly Property contacttexts_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contacttext.slotindex_contacttexts_output)
        End Get
    End Property

End Class

''' <summary>
''' Wraps a contract object with seventeen typed properties over Shared slot indexes, plus Slot()
''' for the slot-level view.
''' </summary>
Public Class S10_contract
    Inherits NormeLor.Any
    ''' <summary>
    ''' Each S10_ class stores the part of its name after the S10_ prefix as S10classname; here that
    ''' is contract.
    ''' </summary>
    Sub New()
        S10classname = "contract"
    End Sub
    ''' <summary>
    ''' These are contract's own Shared indexes, separate from
    ''' S10_customerhierarchy.slotindex_kunnr, so the same field name may sit at different positions
    ''' in the two classes.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_auartt As Integer
    ''' <summary>
    ''' status and statu are distinct names with separate lookups and accessors, so editing one
    ''' never affects the other.
    ''' </summary>
    Friend Shared slotindex_status As Integer
    Friend Shared slotindex_bstnk As Integer
    ''' <summary>
    ''' netwr is the only Decimal field here; erdat, angdt and bnddt are Date fields, and the other
    ''' thirteen are strings.
    ''' </summary>
    Friend Shared slotindex_netwr As Integer
    Friend Shared slotindex_bstdk As Integer
    Friend Shared slotindex_waerk As Integer
    Friend Shared slotindex_wldat As Integer
    Friend Shared slotindex_statu As Integer
    Friend Shared slotindex_erdat As Integer
    Friend Shared slotindex_ernam As Integer
    Friend Shared slotindex_angdt As Integer
    Friend Shared slotindex_bnddt As Integer
    Friend Shared slotindex_ihrez As Integer
    Friend Shared slotindex_vkbur As Integer
    ''' <summary>
    ''' Seventeen lookups, one per Shared field above. The same run-once-before-use rule as in
    ''' S10_contacttext applies, and S10_Slots_contract relies on it too.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_auartt = ic.IndexByName("auartt")
        slotindex_status = ic.IndexByName("status")
        slotindex_bstnk = ic.IndexByName("bstnk")
        slotindex_netwr = ic.IndexByName("netwr")
        slotindex_bstdk = ic.IndexByName("bstdk")
        slotindex_waerk = ic.IndexByName("waerk")
        slotindex_wldat = ic.IndexByName("wldat")
        slotindex_statu = ic.IndexByName("statu")
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_ernam = ic.IndexByName("ernam")
        slotindex_angdt = ic.IndexByName("angdt")
        slotindex_bnddt = ic.IndexByName("bnddt")
        slotindex_ihrez = ic.IndexByName("ihrez")
        slotindex_vkbur = ic.IndexByName("vkbur")

    End Sub
    Public Property kunnr() As String
        Get
            kunnr = ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property vbeln() As String
        Get
            vbeln = ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property auart() As String
        Get
            auart = ic.StringByIndex(slotindex_auart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auart) = value
        End Set
    End Property
    Public Property auartt() As String
        Get
            auartt = ic.StringByIndex(slotindex_auartt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auartt) = value
        End Set
    End Property
    Public Property status() As String
        Get
            status = ic.StringByIndex(slotindex_status)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_status) = value
        End Set
    End Property
    Public Property bstnk() As String
        Get
            bstnk = ic.StringByIndex(slotindex_bstnk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstnk) = value
        End Set
    End Property
    ''' <summary>
    ''' Decimal values pass to DecimalByIndex unchanged, with no rounding in this wrapper; assigning
    ''' Nothing in Visual Basic gives 0, because Decimal is a value type.
    ''' </summary>
    Public Property netwr() As Decimal
        Get
            netwr = ic.DecimalByIndex(slotindex_netwr)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_netwr) = value
        End Set
    End Property
    ''' <summary>
    ''' bstdk and wldat go through StringByIndex while erdat, angdt and bnddt use DateByIndex, so
    ''' changing a property's type here means switching its accessor method as well.
    ''' </summary>
    Public Property bstdk() As String
        Get
            bstdk = ic.StringByIndex(slotindex_bstdk)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstdk) = value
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
    Public Property wldat() As String
        Get
            wldat = ic.StringByIndex(slotindex_wldat)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wldat) = value
        End Set
    End Property
    Public Property statu() As String
        Get
            statu = ic.StringByIndex(slotindex_statu)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_statu) = value
        End Set
    End Property
    ''' <summary>
    ''' Date is a value type, so assigning Nothing in Visual Basic passes Date.MinValue to
    ''' DateByIndex rather than a null.
    ''' </summary>
    Public Property erdat() As Date
        Get
            erdat = ic.DateByIndex(slotindex_erdat)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_erdat) = value
        End Set
    End Property
    Public Property ernam() As String
        Get
            ernam = ic.StringByIndex(slotindex_ernam)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ernam) = value
        End Set
    End Property
    Public Property angdt() As Date
        Get
            angdt = ic.DateByIndex(slotindex_angdt)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_angdt) = value
        End Set
    End Property
    Public Property bnddt() As Date
        Get
            bnddt = ic.DateByIndex(slotindex_bnddt)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_bnddt) = value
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
    Public Property vkbur() As String
        Get
            vkbur = ic.StringByIndex(slotindex_vkbur)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkbur) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a fresh S10_Slots_contract around ic on each call, as S10_contacttext.Slot does.
    ''' </summary>
    Public Function Slot() As S10_Slots_contract
        Return New S10_Slots_contract(ic)
    End Function
End Class
''' <summary>
''' Every getter reads an index owned by S10_contract, so adding a contract field takes a Shared
''' field and a lookup there, plus a getter here.
''' </summary>
Public Class S10_Slots_contract

    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' As in S10_Slots_contacttext, the object is stored as passed, Nothing included.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property vbeln As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property auart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_auart)
        End Get
    End Property
    Public ReadOnly Property auartt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_auartt)
        End Get
    End Property
    ''' <summary>
    ''' status and statu each get their own Slot getter, matching the separate indexes on
    ''' S10_contract.
    ''' </summary>
    Public ReadOnly Property status As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_status)
        End Get
    End Property
    Public ReadOnly Property bstnk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_bstnk)
        End Get
    End Property
    ''' <summary>
    ''' Gives the slot as a generic NormeLor.Slot, whatever the Decimal type of S10_contract.netwr.
    ''' </summary>
    Public ReadOnly Property netwr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_netwr)
        End Get
    End Property
    Public ReadOnly Property bstdk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_bstdk)
        End Get
    End Property
    Public ReadOnly Property waerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_waerk)
        End Get
    End Property
    Public ReadOnly Property wldat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_wldat)
        End Get
    End Property
    Public ReadOnly Property statu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_statu)
        End Get
    End Property
    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_erdat)
        End Get
    End Property
    Public ReadOnly Property ernam As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_ernam)
        End Get
    End Property
    Public ReadOnly Property angdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_angdt)
        End Get
    End Property
    Public ReadOnly Property bnddt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_bnddt)
        End Get
    End Property
    Public ReadOnly Property ihrez As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_ihrez)
        End Get
    End Property
    Public ReadOnly Property vkbur As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_contract.slotindex_vkbur)
        End Get
    End Property

End Class

''' <summary>
''' Six-field wrapper that uses the same index scheme as the classes above.
''' </summary>
Public Class S10_cslt
    Inherits NormeLor.Any
    Sub New()
        S10classname = "cslt"
    End Sub
    ''' <summary>
    ''' datbi here has its own Shared index, independent of S10_customerhierarchy.slotindex_datbi
    ''' even though the two share a name.
    ''' </summary>
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_kokrs As Integer
    Friend Shared slotindex_lstar As Integer
    Friend Shared slotindex_datbi As Integer
    Friend Shared slotindex_ktext As Integer
    Friend Shared slotindex_ltext As Integer
    ''' <summary>
    ''' Six lookups; this must run before any S10_cslt or S10_Slots_cslt property is used.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kokrs = ic.IndexByName("kokrs")
        slotindex_lstar = ic.IndexByName("lstar")
        slotindex_datbi = ic.IndexByName("datbi")
        slotindex_ktext = ic.IndexByName("ktext")
        slotindex_ltext = ic.IndexByName("ltext")

    End Sub
    ''' <summary>
    ''' Every cslt string property follows the StringByIndex pattern with no conversion or check.
    ''' </summary>
    Public Property spras() As String
        Get
            spras = ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property kokrs() As String
        Get
            kokrs = ic.StringByIndex(slotindex_kokrs)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kokrs) = value
        End Set
    End Property
    Public Property lstar() As String
        Get
            lstar = ic.StringByIndex(slotindex_lstar)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lstar) = value
        End Set
    End Property
    ''' <summary>
    ''' The only Date field of cslt; spras, kokrs, lstar, ktext and ltext are strings.
    ''' </summary>
    Public Property datbi() As Date
        Get
            datbi = ic.DateByIndex(slotindex_datbi)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_datbi) = value
        End Set
    End Property
    Public Property ktext() As String
        Get
            ktext = ic.StringByIndex(slotindex_ktext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktext) = value
        End Set
    End Property
    Public Property ltext() As String
        Get
            ltext = ic.StringByIndex(slotindex_ltext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ltext) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_cslt on each call, given this object's ic.
    ''' </summary>
    Public Function Slot() As S10_Slots_cslt
        Return New S10_Slots_cslt(ic)
    End Function
End Class
''' <summary>
''' Follows the same pattern as the other Slots classes: it holds the object from the constructor
''' and reads through S10_cslt's Shared indexes.
''' </summary>
Public Class S10_Slots_cslt

    Public ic As NormeLor.SmaragdObject

    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property spras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property kokrs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_kokrs)
        End Get
    End Property
    Public ReadOnly Property lstar As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_lstar)
        End Get
    End Property
    Public ReadOnly Property datbi As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_datbi)
        End Get
    End Property
    Public ReadOnly Property ktext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_ktext)
        End Get
    End Property
    Public ReadOnly Property ltext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_cslt.slotindex_ltext)
        End Get
    End Property

End Class

''' <summary>
''' Largest wrapper in this file, mixing String, Date, Folder and Integer fields over one set of
''' Shared indexes.
''' </summary>
Public Class S10_customerhierarchy
    Inherits NormeLor.Any
    Sub New()
        S10classname = "customerhierarchy"
    End Sub
    ''' <summary>
    ''' Twenty-three Shared indexes, all filled by Initialize_slotindex below.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_hityp As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_datab As Integer
    Friend Shared slotindex_datbi As Integer
    ''' <summary>
    ''' hkunnr, hvkorg, hvtweg and hspart are separate slots from kunnr, vkorg, vtweg and spart,
    ''' each with its own lookup and accessor.
    ''' </summary>
    Friend Shared slotindex_hkunnr As Integer
    Friend Shared slotindex_hvkorg As Integer
    Friend Shared slotindex_hvtweg As Integer
    Friend Shared slotindex_hspart As Integer
    Friend Shared slotindex_grpno As Integer
    Friend Shared slotindex_bokre As Integer
    Friend Shared slotindex_prfre As Integer
    Friend Shared slotindex_hzuor As Integer
    ''' <summary>
    ''' Index of a Folder-typed slot whose name is the same string the constructor assigns to
    ''' S10classname; in this class the slot name is used only in the IndexByName call.
    ''' </summary>
    Friend Shared slotindex_customerhierarchy As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_ort01 As Integer
    Friend Shared slotindex_pstlz As Integer
    Friend Shared slotindex_land1 As Integer
    Friend Shared slotindex_ktokd As Integer
    Friend Shared slotindex_nodedepth As Integer
    ''' <summary>
    ''' The lookups follow the field order above, but the order has no effect, since each result
    ''' goes to its own field.
    ''' </summary>
    Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_hityp = ic.IndexByName("hityp")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_datab = ic.IndexByName("datab")
        slotindex_datbi = ic.IndexByName("datbi")
        slotindex_hkunnr = ic.IndexByName("hkunnr")
        slotindex_hvkorg = ic.IndexByName("hvkorg")
        slotindex_hvtweg = ic.IndexByName("hvtweg")
        slotindex_hspart = ic.IndexByName("hspart")
        slotindex_grpno = ic.IndexByName("grpno")
        slotindex_bokre = ic.IndexByName("bokre")
        slotindex_prfre = ic.IndexByName("prfre")
        slotindex_hzuor = ic.IndexByName("hzuor")
        slotindex_customerhierarchy = ic.IndexByName("customerhierarchy")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_ort01 = ic.IndexByName("ort01")
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_land1 = ic.IndexByName("land1")
        slotindex_ktokd = ic.IndexByName("ktokd")
        slotindex_nodedepth = ic.IndexByName("nodedepth")

    End Sub
    ''' <summary>
    ''' mandt is the first of nineteen String fields here; the other four are datab and datbi
    ''' (Date), customerhierarchy (read-only Folder) and nodedepth (Integer).
    ''' </summary>
    Public Property mandt() As String
        Get
            mandt = ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property hityp() As String
        Get
            hityp = ic.StringByIndex(slotindex_hityp)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hityp) = value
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
    ''' <summary>
    ''' datab and datbi are the two Date fields; each property reads and writes its own index, and
    ''' this class ties no rule between them.
    ''' </summary>
    Public Property datab() As Date
        Get
            datab = ic.DateByIndex(slotindex_datab)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_datab) = value
        End Set
    End Property
    Public Property datbi() As Date
        Get
            datbi = ic.DateByIndex(slotindex_datbi)
        End Get
        Set(ByVal value As Date)
            ic.DateByIndex(slotindex_datbi) = value
        End Set
    End Property
    Public Property hkunnr() As String
        Get
            hkunnr = ic.StringByIndex(slotindex_hkunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hkunnr) = value
        End Set
    End Property
    Public Property hvkorg() As String
        Get
            hvkorg = ic.StringByIndex(slotindex_hvkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hvkorg) = value
        End Set
    End Property
    Public Property hvtweg() As String
        Get
            hvtweg = ic.StringByIndex(slotindex_hvtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hvtweg) = value
        End Set
    End Property
    Public Property hspart() As String
        Get
            hspart = ic.StringByIndex(slotindex_hspart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hspart) = value
        End Set
    End Property
    Public Property grpno() As String
        Get
            grpno = ic.StringByIndex(slotindex_grpno)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_grpno) = value
        End Set
    End Property
    Public Property bokre() As String
        Get
            bokre = ic.StringByIndex(slotindex_bokre)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bokre) = value
        End Set
    End Property
    Public Property prfre() As String
        Get
            prfre = ic.StringByIndex(slotindex_prfre)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_prfre) = value
        End Set
    End Property
    Public Property hzuor() As String
        Get
            hzuor = ic.StringByIndex(slotindex_hzuor)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_hzuor) = value
        End Set
    End Property
    ''' <summary>
    ''' Like the contacttext folders, it has no setter: the Folder at this index can be reached but
    ''' not replaced here.
    ''' </summary>
    Public ReadOnly Property customerhierarchy() As NormeLor.Folder
        Get
            customerhierarchy = ic.FolderByIndex(slotindex_customerhierarchy)
        End Get
    End Property
    Public Property name1() As String
        Get
            name1 = ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
    Public Property ort01() As String
        Get
            ort01 = ic.StringByIndex(slotindex_ort01)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ort01) = value
        End Set
    End Property
    Public Property pstlz() As String
        Get
            pstlz = ic.StringByIndex(slotindex_pstlz)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_pstlz) = value
        End Set
    End Property
    Public Property land1() As String
        Get
            land1 = ic.StringByIndex(slotindex_land1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_land1) = value
        End Set
    End Property
    Public Property ktokd() As String
        Get
            ktokd = ic.StringByIndex(slotindex_ktokd)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_ktokd) = value
        End Set
    End Property
    ''' <summary>
    ''' The only Integer field in this file, accessed through IntegerByIndex; assigning Nothing in
    ''' Visual Basic becomes 0.
    ''' </summary>
    Public Property nodedepth() As Integer
        Get
            nodedepth = ic.IntegerByIndex(slotindex_nodedepth)
        End Get
        Set(ByVal value As Integer)
            ic.IntegerByIndex(slotindex_nodedepth) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_customerhierarchy built around ic on every call.
    ''' </summary>
    Public Function Slot() As S10_Slots_customerhierarchy
        Return New S10_Slots_customerhierarchy(ic)
    End Function
End Class
