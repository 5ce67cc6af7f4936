Imports S10
''' <summary>
''' Typed view of one host record: every property reads or writes a slot of the inherited ic
''' container. The positions of those slots are held in Shared fields, so all instances use one set
''' of indices. Those indices are filled only by Initialize_slotindex.
''' </summary>
Public Class S10_addonkna1_allfields
    Inherits NormeLor.Any
    ' **** Life Cycle

    Public Sub New()
        ' The class name registered here is how the framework identifies this record type. It is
        ' set in the constructor so it is in place before any other member of the instance runs.
        MyBase.S10classname = "addonkna1_allfields"
    End Sub

     ''' <summary>
     ''' Resolves each field name to its slot position once, so the property accessors index
     ''' directly instead of looking names up on every access. This must run before any property is
     ''' read or written. Until it runs, every slotindex field still holds the Integer default of 0,
     ''' and every property would address slot 0. Although this is an instance method, it writes
     ''' Shared fields. One call therefore serves every instance, and a later call on another
     ''' instance overwrites the positions for all of them.
     ''' </summary>
     Public Sub Initialize_slotindex()
        ' Each line sets only its own index field, so the lines can be reordered freely. The
        ' string must be the field name exactly as the host knows it, since that name is the only
        ' link between a property and its slot.
        slotindex_kunnr = ic.IndexByName("kunnr")
        ' The result is stored only in slotindex_land1, and both halves of the land1 property read
        ' that field, so a misspelt string here sends reads and writes to the same wrong slot.
        slotindex_land1 = ic.IndexByName("land1")
        ' The lookups run in the same order as the property declarations further down, so a
        ' property with no lookup shows up as a gap when the two lists are read side by side.
        slotindex_name1 = ic.IndexByName("name1")
        ' Fields are assigned one line at a time. On a first run, every field from here down still
        ' holds 0 until its own line executes, so those properties keep addressing slot 0 until
        ' then.
        slotindex_name2 = ic.IndexByName("name2")
        slotindex_ort01 = ic.IndexByName("ort01")
        ' If any IndexByName call raises an exception, the method ends there. Fields above keep
        ' their new positions, and fields below keep what they held before, which is 0 on a first
        ' run.
        slotindex_pstlz = ic.IndexByName("pstlz")
        slotindex_regio = ic.IndexByName("regio")
        slotindex_sortl = ic.IndexByName("sortl")
        ' The call passes only the name, so moving this line elsewhere in the method changes
        ' nothing except the moment at which slotindex_stras is assigned.
        slotindex_stras = ic.IndexByName("stras")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_telfx = ic.IndexByName("telfx")
        ' Worked case: if this lookup yields 11, the Get and the Set of xcpdk both pass 11 to
        ' ic.StringByIndex from then on, until a later Initialize_slotindex run stores a different
        ' result.
        slotindex_xcpdk = ic.IndexByName("xcpdk")
        slotindex_adrnr = ic.IndexByName("adrnr")
        ' mcod1, mcod2 and mcod3 each have their own lookup. No index is computed from another, so
        ' each numbered name needs its own exact string and its own field.
        slotindex_mcod1 = ic.IndexByName("mcod1")
        slotindex_mcod2 = ic.IndexByName("mcod2")
        slotindex_mcod3 = ic.IndexByName("mcod3")
        ' The field on the left and the string on the right must name the same property. Pairing
        ' slotindex_anred with a different string would make anred read and write that other
        ' name's slot.
        slotindex_anred = ic.IndexByName("anred")
        slotindex_aufsd = ic.IndexByName("aufsd")
        slotindex_bahne = ic.IndexByName("bahne")
        slotindex_bahns = ic.IndexByName("bahns")
        ' bbbnr and bbsnr differ by one letter. Swapping the two strings between these lines would
        ' make each property use the other's slot, and the compiler would not notice, since both
        ' are plain Strings.
        slotindex_bbbnr = ic.IndexByName("bbbnr")
        slotindex_bbsnr = ic.IndexByName("bbsnr")
        slotindex_begru = ic.IndexByName("begru")
        slotindex_brsch = ic.IndexByName("brsch")
        slotindex_bubkz = ic.IndexByName("bubkz")
        slotindex_datlt = ic.IndexByName("datlt")
        ' erdat is Date-typed, yet its lookup is the same name call used for text fields. How a
        ' slot is read is decided only by the accessor its property uses.
        slotindex_erdat = ic.IndexByName("erdat")
        slotindex_ernam = ic.IndexByName("ernam")
        slotindex_exabl = ic.IndexByName("exabl")
        slotindex_faksd = ic.IndexByName("faksd")
        slotindex_fiskn = ic.IndexByName("fiskn")
        slotindex_knazk = ic.IndexByName("knazk")
        slotindex_knrza = ic.IndexByName("knrza")
        slotindex_konzs = ic.IndexByName("konzs")
        ' ktokd here and ktocd further down are distinct names with distinct fields. Each property
        ' reads only its own field, so the two share a position only if their lookups return the
        ' same number.
        slotindex_ktokd = ic.IndexByName("ktokd")
        slotindex_kukla = ic.IndexByName("kukla")
        slotindex_lifnr = ic.IndexByName("lifnr")
        slotindex_lifsd = ic.IndexByName("lifsd")
        slotindex_locco = ic.IndexByName("locco")
        slotindex_loevm = ic.IndexByName("loevm")
        ' name3 and name4 sit well below name1 and name2, matching where their properties are
        ' declared. The digit in a name creates no link between these fields.
        slotindex_name3 = ic.IndexByName("name3")
        slotindex_name4 = ic.IndexByName("name4")
        slotindex_niels = ic.IndexByName("niels")
        slotindex_ort02 = ic.IndexByName("ort02")
        slotindex_pfach = ic.IndexByName("pfach")
        ' pstl2 has its own lookup, separate from pstlz near the top. The two fields are
        ' independent even though their names differ by one character.
        slotindex_pstl2 = ic.IndexByName("pstl2")
        slotindex_counc = ic.IndexByName("counc")
        slotindex_cityc = ic.IndexByName("cityc")
        slotindex_rpmkr = ic.IndexByName("rpmkr")
        ' The string is the only thing tying this field to a slot. Changing "sperr" to another
        ' name changes what the sperr property reads and writes, with no compiler check to catch
        ' it.
        slotindex_sperr = ic.IndexByName("sperr")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_stcd1 = ic.IndexByName("stcd1")
        slotindex_stcd2 = ic.IndexByName("stcd2")
        slotindex_stkza = ic.IndexByName("stkza")
        slotindex_stkzu = ic.IndexByName("stkzu")
        slotindex_telbx = ic.IndexByName("telbx")
        ' telf2 follows telbx here rather than sitting next to telf1. Order is free because each
        ' line assigns a different field.
        slotindex_telf2 = ic.IndexByName("telf2")
        slotindex_teltx = ic.IndexByName("teltx")
        slotindex_telx1 = ic.IndexByName("telx1")
        slotindex_lzone = ic.IndexByName("lzone")
        slotindex_xzemp = ic.IndexByName("xzemp")
        slotindex_vbund = ic.IndexByName("vbund")
        slotindex_stceg = ic.IndexByName("stceg")
        ' dear1 to dear5 are looked up in a row here, while dear6 comes much later beside duns4.
        ' Each still needs only its own line.
        slotindex_dear1 = ic.IndexByName("dear1")
        slotindex_dear2 = ic.IndexByName("dear2")
        slotindex_dear3 = ic.IndexByName("dear3")
        slotindex_dear4 = ic.IndexByName("dear4")
        slotindex_dear5 = ic.IndexByName("dear5")
        slotindex_gform = ic.IndexByName("gform")
        ' bran1 to bran5 follow the same pattern as the dear group: five separate lines and five
        ' fields, with no loop or array behind them.
        slotindex_bran1 = ic.IndexByName("bran1")
        slotindex_bran2 = ic.IndexByName("bran2")
        slotindex_bran3 = ic.IndexByName("bran3")
        slotindex_bran4 = ic.IndexByName("bran4")
        slotindex_bran5 = ic.IndexByName("bran5")
        slotindex_ekont = ic.IndexByName("ekont")
        ' umsat is one of the Decimal properties, but this lookup carries no type. Only the
        ' property's use of DecimalByIndex makes the difference.
        slotindex_umsat = ic.IndexByName("umsat")
        slotindex_umjah = ic.IndexByName("umjah")
        slotindex_uwaer = ic.IndexByName("uwaer")
        slotindex_jmzah = ic.IndexByName("jmzah")
        slotindex_jmjah = ic.IndexByName("jmjah")
        ' The katr lines run from katr1 to katr10. Adding another would need its own lookup here,
        ' its own field and its own property, like any other name.
        slotindex_katr1 = ic.IndexByName("katr1")
        slotindex_katr2 = ic.IndexByName("katr2")
        slotindex_katr3 = ic.IndexByName("katr3")
        slotindex_katr4 = ic.IndexByName("katr4")
        slotindex_katr5 = ic.IndexByName("katr5")
        slotindex_katr6 = ic.IndexByName("katr6")
        slotindex_katr7 = ic.IndexByName("katr7")
        slotindex_katr8 = ic.IndexByName("katr8")
        slotindex_katr9 = ic.IndexByName("katr9")
        ' The suffix is 10, not 1. If the string here were "katr1", slotindex_katr10 would receive
        ' the lookup result for katr1, and the two properties would address the same slot.
        slotindex_katr10 = ic.IndexByName("katr10")
        slotindex_stkzn = ic.IndexByName("stkzn")
        ' umsa1 is Decimal like umsat, and its lookup is still a plain name call with no type
        ' attached.
        slotindex_umsa1 = ic.IndexByName("umsa1")
        slotindex_txjcd = ic.IndexByName("txjcd")
        slotindex_periv = ic.IndexByName("periv")
        slotindex_abrvw = ic.IndexByName("abrvw")
        ' inspbydebi and the name on the next line differ only in their middle letters. Swapping
        ' the two strings would swap the slots that the two properties use.
        slotindex_inspbydebi = ic.IndexByName("inspbydebi")
        slotindex_inspatdebi = ic.IndexByName("inspatdebi")
        ' ktocd is separate from ktokd looked up earlier. Each line writes its own field.
        slotindex_ktocd = ic.IndexByName("ktocd")
        slotindex_pfort = ic.IndexByName("pfort")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_dtams = ic.IndexByName("dtams")
        slotindex_dtaws = ic.IndexByName("dtaws")
        slotindex_duefl = ic.IndexByName("duefl")
        slotindex_hzuor = ic.IndexByName("hzuor")
        slotindex_sperz = ic.IndexByName("sperz")
        slotindex_etikg = ic.IndexByName("etikg")
        slotindex_civve = ic.IndexByName("civve")
        slotindex_milve = ic.IndexByName("milve")
        ' kdkg1 to kdkg5 follow one another. Each has its own field, so leaving out the line for
        ' one of them leaves only that property on slot 0.
        slotindex_kdkg1 = ic.IndexByName("kdkg1")
        slotindex_kdkg2 = ic.IndexByName("kdkg2")
        slotindex_kdkg3 = ic.IndexByName("kdkg3")
        slotindex_kdkg4 = ic.IndexByName("kdkg4")
        slotindex_kdkg5 = ic.IndexByName("kdkg5")
        slotindex_xknza = ic.IndexByName("xknza")
        slotindex_fityp = ic.IndexByName("fityp")
        ' stcdt sits between stcd2, looked up earlier, and stcd3. A letter suffix is part of the
        ' name and gets its own field, just as a digit suffix does.
        slotindex_stcdt = ic.IndexByName("stcdt")
        slotindex_stcd3 = ic.IndexByName("stcd3")
        slotindex_stcd4 = ic.IndexByName("stcd4")
        slotindex_xicms = ic.IndexByName("xicms")
        slotindex_xxipi = ic.IndexByName("xxipi")
        slotindex_xsubt = ic.IndexByName("xsubt")
        slotindex_cfopc = ic.IndexByName("cfopc")
        slotindex_txlw1 = ic.IndexByName("txlw1")
        slotindex_txlw2 = ic.IndexByName("txlw2")
        ' The leading zero in ccc01 to ccc04 is part of both the string and the property name.
        ' Dropping it in one place but not the other breaks the pairing.
        slotindex_ccc01 = ic.IndexByName("ccc01")
        slotindex_ccc02 = ic.IndexByName("ccc02")
        slotindex_ccc03 = ic.IndexByName("ccc03")
        slotindex_ccc04 = ic.IndexByName("ccc04")
        slotindex_cassd = ic.IndexByName("cassd")
        slotindex_knurl = ic.IndexByName("knurl")
        ' Names containing underscores, such as j_1kfrepre, are passed through unchanged, and the
        ' property and its index field use the same spelling.
        slotindex_j_1kfrepre = ic.IndexByName("j_1kfrepre")
        ' j_1kftbus and j_1kftind keep the underscore in both the string and the field, the same
        ' as j_1kfrepre above.
        slotindex_j_1kftbus = ic.IndexByName("j_1kftbus")
        slotindex_j_1kftind = ic.IndexByName("j_1kftind")
        ' alc has only three letters. IndexByName receives whatever string is written, so the
        ' names need not share a length.
        slotindex_alc = ic.IndexByName("alc")
        ' pmt_office and the fee_schedule line after it keep their underscores in both the string
        ' and the field name.
        slotindex_pmt_office = ic.IndexByName("pmt_office")
        slotindex_fee_schedule = ic.IndexByName("fee_schedule")
        ' duns and duns4, looked up below, are different names with different fields, so writing
        ' one property does not touch the other's slot.
        slotindex_duns = ic.IndexByName("duns")
        slotindex_confs = ic.IndexByName("confs")
        ' updat is Date-typed in its property. As with erdat, nothing in this lookup reflects
        ' that.
        slotindex_updat = ic.IndexByName("updat")
        ' uptim is read as a String even though updat beside it is a Date. The type is chosen by
        ' the property alone.
        slotindex_uptim = ic.IndexByName("uptim")
        slotindex_nodel = ic.IndexByName("nodel")
        ' dear6 comes many rows after the other dear lines, but its field is independent of
        ' theirs, and its position makes no difference to its value.
        slotindex_dear6 = ic.IndexByName("dear6")
        slotindex_duns4 = ic.IndexByName("duns4")
        slotindex_psofg = ic.IndexByName("psofg")
        slotindex_psois = ic.IndexByName("psois")
        ' pson1 to pson3 get one line each, and then psovn, psotl, psohs and psost follow, each
        ' setting a separate field.
        slotindex_pson1 = ic.IndexByName("pson1")
        slotindex_pson2 = ic.IndexByName("pson2")
        slotindex_pson3 = ic.IndexByName("pson3")
        slotindex_psovn = ic.IndexByName("psovn")
        slotindex_psotl = ic.IndexByName("psotl")
        slotindex_psohs = ic.IndexByName("psohs")
        slotindex_psost = ic.IndexByName("psost")
        ' psoo1 to psoo5 are the last group. Once the psoo5 line below has run without an
        ' exception, every field listed in this method holds the result of this run.
        slotindex_psoo1 = ic.IndexByName("psoo1")
        slotindex_psoo2 = ic.IndexByName("psoo2")
        slotindex_psoo3 = ic.IndexByName("psoo3")
        slotindex_psoo4 = ic.IndexByName("psoo4")
        ' A new field needs three matching pieces: a lookup line here, a Friend Shared index
        ' field, and a property that uses that field. If the lookup line is left out, the new
        ' property silently uses slot 0.
        slotindex_psoo5 = ic.IndexByName("psoo5")
     End Sub

    ''' <summary>
    ''' Friend Shared: one value for the whole class and visible across the assembly. In the code
    ''' shown, it is assigned only in Initialize_slotindex.
    ''' </summary>
    Friend Shared slotindex_kunnr As Integer

    ''' <summary>
    ''' Every property follows this pattern. The Get and Set halves use the same index and the same
    ''' typed accessor, so a value written is read back through the same slot and conversion.
    ''' </summary>
    Public Property kunnr() As String
        Get
            ' Assigning to the property name inside Get sets the return value; it does not call
            ' the property again.
            kunnr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kunnr)
        End Get
        Set(ByVal Value As String)
            ' The value goes straight to the host slot with no check or trimming in this class, so
            ' whatever the host accepts for this slot is stored.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kunnr) = Value
        End Set
    End Property

    ''' <summary>
    ''' This holds 0 until Initialize_slotindex runs, just like slotindex_kunnr. Before that call,
    ''' land1 and kunnr therefore address the same slot, and a value written through one is read
    ''' back through the other.
    ''' </summary>
    Friend Shared slotindex_land1 As Integer

    ''' <summary>
    ''' land1 repeats the kunnr pattern with its own index field, and nothing else distinguishes the
    ''' two properties.
    ''' </summary>
    Public Property land1() As String
        Get
            ' Each read calls ic.StringByIndex again, and this class keeps no copy. A change made
            ' through the wrapper returned by Slot, which is built on the same ic, is therefore
            ' seen on the next read.
            land1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_land1)
        End Get
        Set(ByVal Value As String)
            ' The write happens at once. This class holds no pending state to flush, so the next
            ' land1 read goes to the same index through the same accessor.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_land1) = Value
        End Set
    End Property

    ''' <summary>
    ''' Because this integer is Shared, the name1 property of every instance uses it, whichever
    ''' instance's ic it is applied to.
    ''' </summary>
    Friend Shared slotindex_name1 As Integer

    Public Property name1() As String
        Get
            ' Worked case: if the name1 lookup stored 2, this Get returns ic.StringByIndex(2) for
            ' every instance.
            name1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_name1)
        End Get
        Set(ByVal Value As String)
            ' In the same example, assigning name1 stores through ic.StringByIndex(2), so the next
            ' name1 read returns whatever this write left in that slot.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_name1) = Value
        End Set
    End Property

    ''' <summary>
    ''' Friend access lets other code in the assembly read or assign this index. Within this class,
    ''' only Initialize_slotindex writes it and only name2 reads it.
    ''' </summary>
    Friend Shared slotindex_name2 As Integer

    Public Property name2() As String
        Get
            name2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_name2)
        End Get
        Set(ByVal Value As String)
            ' A String parameter may be Nothing. It is passed on as it is, and what the slot then
            ' holds depends on ic.StringByIndex.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_name2) = Value
        End Set
    End Property

    ''' <summary>
    ''' ort01 and ort02 keep separate indices. The second is declared much further down, among the
    ''' name3 to pfach group.
    ''' </summary>
    Friend Shared slotindex_ort01 As Integer

    Public Property ort01() As String
        Get
            ' No trimming, padding or conversion is done on the way out either, so the caller gets
            ' the String exactly as ic.StringByIndex returns it.
            ort01 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ort01)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ort01) = Value
        End Set
    End Property

    ''' <summary>
    ''' Like every index field here, this is an Integer with no range check in this class. Whatever
    ''' number the lookup produced is passed straight to ic.
    ''' </summary>
    Friend Shared slotindex_pstlz As Integer

    Public Property pstlz() As String
        Get
            ' Reading pstlz before Initialize_slotindex has run gives the content of slot 0. This
            ' class raises no error for that case.
            pstlz = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pstlz)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pstlz) = Value
        End Set
    End Property

    Friend Shared slotindex_regio As Integer

    Public Property regio() As String
        Get
            regio = ic.StringByIndex(S10_addonkna1_allfields.slotindex_regio)
        End Get
        Set(ByVal Value As String)
            ' The value lives in ic and not in a field of this class, so a write to regio is
            ' visible to anything else using this instance's ic.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_regio) = Value
        End Set
    End Property

    ''' <summary>
    ''' If a later Initialize_slotindex call, made from any instance, gets a different number for
    ''' "sortl", this value changes for every instance at once.
    ''' </summary>
    Friend Shared slotindex_sortl As Integer

    Public Property sortl() As String
        Get
            sortl = ic.StringByIndex(S10_addonkna1_allfields.slotindex_sortl)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_sortl) = Value
        End Set
    End Property

    ''' <summary>
    ''' stras follows sortl in both the lookup order and the declaration order.
    ''' </summary>
    Friend Shared slotindex_stras As Integer

    Public Property stras() As String
        Get
            ' As with every property here, Get and Set share one index field, so the two halves
            ' cannot drift onto different slots.
            stras = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stras)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stras) = Value
        End Set
    End Property

    ''' <summary>
    ''' telf1, telfx, telbx, telf2, teltx and telx1 are six separate properties with six separate
    ''' index fields. Changing one lookup affects only its own property.
    ''' </summary>
    Friend Shared slotindex_telf1 As Integer

    Public Property telf1() As String
        Get
            telf1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_telf1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_telf1) = Value
        End Set
    End Property

    Friend Shared slotindex_telfx As Integer

    Public Property telfx() As String
        Get
            telfx = ic.StringByIndex(S10_addonkna1_allfields.slotindex_telfx)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_telfx) = Value
        End Set
    End Property

    ''' <summary>
    ''' xcpdk is another String slot, and nothing in this class limits the length or the characters
    ''' of the value stored.
    ''' </summary>
    Friend Shared slotindex_xcpdk As Integer

    Public Property xcpdk() As String
        Get
            xcpdk = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xcpdk)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xcpdk) = Value
        End Set
    End Property

    ''' <summary>
    ''' adrnr is declared right after xcpdk, matching its place in the lookup list.
    ''' </summary>
    Friend Shared slotindex_adrnr As Integer

    Public Property adrnr() As String
        Get
            adrnr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_adrnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_adrnr) = Value
        End Set
    End Property

    ''' <summary>
    ''' mcod1, mcod2 and mcod3 are three fields, each read only by the property of the same name.
    ''' </summary>
    Friend Shared slotindex_mcod1 As Integer

    Public Property mcod1() As String
        Get
            mcod1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod1)
        End Get
        Set(ByVal Value As String)
            ' Setting mcod1 leaves mcod2 and mcod3 alone, because each property writes only
            ' through its own index.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod1) = Value
        End Set
    End Property

    Friend Shared slotindex_mcod2 As Integer

    Public Property mcod2() As String
        Get
            mcod2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod2) = Value
        End Set
    End Property

    Friend Shared slotindex_mcod3 As Integer

    Public Property mcod3() As String
        Get
            mcod3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_mcod3) = Value
        End Set
    End Property

    Friend Shared slotindex_anred As Integer

    Public Property anred() As String
        Get
            anred = ic.StringByIndex(S10_addonkna1_allfields.slotindex_anred)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_anred) = Value
        End Set
    End Property

    Friend Shared slotindex_aufsd As Integer

    Public Property aufsd() As String
        Get
            aufsd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_aufsd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_aufsd) = Value
        End Set
    End Property

    ''' <summary>
    ''' bahne and bahns differ only in the last letter, and their index fields are separate.
    ''' </summary>
    Friend Shared slotindex_bahne As Integer

    Public Property bahne() As String
        Get
            bahne = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bahne)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bahne) = Value
        End Set
    End Property

    Friend Shared slotindex_bahns As Integer

    Public Property bahns() As String
        Get
            bahns = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bahns)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bahns) = Value
        End Set
    End Property

    ''' <summary>
    ''' bbbnr is filled by its own lookup. The similarly spelt bbsnr field just below must never be
    ''' paired with the "bbbnr" string.
    ''' </summary>
    Friend Shared slotindex_bbbnr As Integer

    Public Property bbbnr() As String
        Get
            bbbnr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bbbnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bbbnr) = Value
        End Set
    End Property

    Friend Shared slotindex_bbsnr As Integer

    Public Property bbsnr() As String
        Get
            bbsnr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bbsnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bbsnr) = Value
        End Set
    End Property

    Friend Shared slotindex_begru As Integer

    Public Property begru() As String
        Get
            begru = ic.StringByIndex(S10_addonkna1_allfields.slotindex_begru)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_begru) = Value
        End Set
    End Property

    Friend Shared slotindex_brsch As Integer

    Public Property brsch() As String
        Get
            brsch = ic.StringByIndex(S10_addonkna1_allfields.slotindex_brsch)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_brsch) = Value
        End Set
    End Property

    ''' <summary>
    ''' bubkz is the last of the b-named fields before datlt. It follows the same String pattern as
    ''' its neighbours.
    ''' </summary>
    Friend Shared slotindex_bubkz As Integer

    Public Property bubkz() As String
        Get
            bubkz = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bubkz)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bubkz) = Value
        End Set
    End Property

    ''' <summary>
    ''' datlt is declared as a String and read with StringByIndex. It is not one of the Date-typed
    ''' properties.
    ''' </summary>
    Friend Shared slotindex_datlt As Integer

    Public Property datlt() As String
        Get
            datlt = ic.StringByIndex(S10_addonkna1_allfields.slotindex_datlt)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_datlt) = Value
        End Set
    End Property

    ''' <summary>
    ''' One of only two Date-typed fields in this class. The others use String, except two Decimal
    ''' fields.
    ''' </summary>
    Friend Shared slotindex_erdat As Integer

    ''' <summary>
    ''' This uses DateByIndex rather than StringByIndex. If the property type changes, both the Get
    ''' and the Set accessor must change with it, or the two halves would convert through different
    ''' accessors.
    ''' </summary>
    Public Property erdat() As Date
        Get
            ' The return type is Date, a value type, so this property never hands the caller
            ' Nothing. Whatever DateByIndex yields arrives as a Date.
            erdat = ic.DateByIndex(S10_addonkna1_allfields.slotindex_erdat)
        End Get
        Set(ByVal Value As Date)
            ' Assigning Nothing to erdat reaches this line as Date.MinValue, because a Date
            ' parameter cannot hold a null.
            ic.DateByIndex(S10_addonkna1_allfields.slotindex_erdat) = Value
        End Set
    End Property

    ''' <summary>
    ''' ernam returns to the String pattern right after the Date-typed erdat.
    ''' </summary>
    Friend Shared slotindex_ernam As Integer

    Public Property ernam() As String
        Get
            ernam = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ernam)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ernam) = Value
        End Set
    End Property

    Friend Shared slotindex_exabl As Integer

    Public Property exabl() As String
        Get
            exabl = ic.StringByIndex(S10_addonkna1_allfields.slotindex_exabl)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_exabl) = Value
        End Set
    End Property

    ''' <summary>
    ''' faksd uses its own index like the rest. A write here affects only the slot the faksd lookup
    ''' resolved.
    ''' </summary>
    Friend Shared slotindex_faksd As Integer

    Public Property faksd() As String
        Get
            faksd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_faksd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_faksd) = Value
        End Set
    End Property

    Friend Shared slotindex_fiskn As Integer

    Public Property fiskn() As String
        Get
            fiskn = ic.StringByIndex(S10_addonkna1_allfields.slotindex_fiskn)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_fiskn) = Value
        End Set
    End Property

    Friend Shared slotindex_knazk As Integer

    Public Property knazk() As String
        Get
            knazk = ic.StringByIndex(S10_addonkna1_allfields.slotindex_knazk)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_knazk) = Value
        End Set
    End Property

    Friend Shared slotindex_knrza As Integer

    Public Property knrza() As String
        Get
            knrza = ic.StringByIndex(S10_addonkna1_allfields.slotindex_knrza)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_knrza) = Value
        End Set
    End Property

    Friend Shared slotindex_konzs As Integer

    Public Property konzs() As String
        Get
            konzs = ic.StringByIndex(S10_addonkna1_allfields.slotindex_konzs)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_konzs) = Value
        End Set
    End Property

    ''' <summary>
    ''' ktokd is separate from ktocd further down, and the two properties never share an index
    ''' field.
    ''' </summary>
    Friend Shared slotindex_ktokd As Integer

    Public Property ktokd() As String
        Get
            ktokd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ktokd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ktokd) = Value
        End Set
    End Property

    Friend Shared slotindex_kukla As Integer

    Public Property kukla() As String
        Get
            kukla = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kukla)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kukla) = Value
        End Set
    End Property

    ''' <summary>
    ''' lifnr and lifsd, just below, each hold their own position. Neither is derived from the
    ''' other.
    ''' </summary>
    Friend Shared slotindex_lifnr As Integer

    Public Property lifnr() As String
        Get
            lifnr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_lifnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_lifnr) = Value
        End Set
    End Property

    Friend Shared slotindex_lifsd As Integer

    Public Property lifsd() As String
        Get
            lifsd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_lifsd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_lifsd) = Value
        End Set
    End Property

    Friend Shared slotindex_locco As Integer

    Public Property locco() As String
        Get
            locco = ic.StringByIndex(S10_addonkna1_allfields.slotindex_locco)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_locco) = Value
        End Set
    End Property

    Friend Shared slotindex_loevm As Integer

    Public Property loevm() As String
        Get
            loevm = ic.StringByIndex(S10_addonkna1_allfields.slotindex_loevm)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_loevm) = Value
        End Set
    End Property

    ''' <summary>
    ''' name3 and name4 follow loevm, far from name1 and name2, and each is filled only by its own
    ''' lookup.
    ''' </summary>
    Friend Shared slotindex_name3 As Integer

    Public Property name3() As String
        Get
            name3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_name3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_name3) = Value
        End Set
    End Property

    Friend Shared slotindex_name4 As Integer

    ''' <summary>
    ''' name4 works the same way as name1 to name3. The digit in the name has no meaning to the
    ''' code.
    ''' </summary>
    Public Property name4() As String
        Get
            name4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_name4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_name4) = Value
        End Set
    End Property

    Friend Shared slotindex_niels As Integer

    Public Property niels() As String
        Get
            niels = ic.StringByIndex(S10_addonkna1_allfields.slotindex_niels)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_niels) = Value
        End Set
    End Property

    ''' <summary>
    ''' This field is independent of slotindex_ort01, and each is filled by its own lookup.
    ''' </summary>
    Friend Shared slotindex_ort02 As Integer

    Public Property ort02() As String
        Get
            ort02 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ort02)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ort02) = Value
        End Set
    End Property

    Friend Shared slotindex_pfach As Integer

    Public Property pfach() As String
        Get
            pfach = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pfach)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pfach) = Value
        End Set
    End Property

    ''' <summary>
    ''' This field is independent of slotindex_pstlz, even though the two names differ by a single
    ''' character.
    ''' </summary>
    Friend Shared slotindex_pstl2 As Integer

    Public Property pstl2() As String
        Get
            pstl2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pstl2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pstl2) = Value
        End Set
    End Property

    Friend Shared slotindex_counc As Integer

    Public Property counc() As String
        Get
            counc = ic.StringByIndex(S10_addonkna1_allfields.slotindex_counc)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_counc) = Value
        End Set
    End Property

    Friend Shared slotindex_cityc As Integer

    Public Property cityc() As String
        Get
            cityc = ic.StringByIndex(S10_addonkna1_allfields.slotindex_cityc)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_cityc) = Value
        End Set
    End Property

    Friend Shared slotindex_rpmkr As Integer

    Public Property rpmkr() As String
        Get
            rpmkr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_rpmkr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_rpmkr) = Value
        End Set
    End Property

    ''' <summary>
    ''' sperr and sperz, declared much later, are separate fields with separate lookups.
    ''' </summary>
    Friend Shared slotindex_sperr As Integer

    Public Property sperr() As String
        Get
            sperr = ic.StringByIndex(S10_addonkna1_allfields.slotindex_sperr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_sperr) = Value
        End Set
    End Property

    Friend Shared slotindex_spras As Integer

    Public Property spras() As String
        Get
            spras = ic.StringByIndex(S10_addonkna1_allfields.slotindex_spras)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_spras) = Value
        End Set
    End Property

    ''' <summary>
    ''' stcd1 and stcd2 are declared here. stcdt, stcd3 and stcd4 come much further down, each with
    ''' its own field.
    ''' </summary>
    Friend Shared slotindex_stcd1 As Integer

    Public Property stcd1() As String
        Get
            stcd1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd1)
        End Get
        Set(ByVal Value As String)
            ' The value goes to the stcd1 slot alone. No other tax-coded property is touched by
            ' this write.
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd1) = Value
        End Set
    End Property

    Friend Shared slotindex_stcd2 As Integer

    Public Property stcd2() As String
        Get
            stcd2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd2) = Value
        End Set
    End Property

    Friend Shared slotindex_stkza As Integer

    Public Property stkza() As String
        Get
            stkza = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkza)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkza) = Value
        End Set
    End Property

    Friend Shared slotindex_stkzu As Integer

    Public Property stkzu() As String
        Get
            stkzu = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkzu)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkzu) = Value
        End Set
    End Property

    Friend Shared slotindex_telbx As Integer

    Public Property telbx() As String
        Get
            telbx = ic.StringByIndex(S10_addonkna1_allfields.slotindex_telbx)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_telbx) = Value
        End Set
    End Property

    ''' <summary>
    ''' telf2 is declared here, far from telf1, matching where its lookup sits.
    ''' </summary>
    Friend Shared slotindex_telf2 As Integer

    Public Property telf2() As String
        Get
            telf2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_telf2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_telf2) = Value
        End Set
    End Property

    Friend Shared slotindex_teltx As Integer

    Public Property teltx() As String
        Get
            teltx = ic.StringByIndex(S10_addonkna1_allfields.slotindex_teltx)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_teltx) = Value
        End Set
    End Property

    Friend Shared slotindex_telx1 As Integer

    Public Property telx1() As String
        Get
            telx1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_telx1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_telx1) = Value
        End Set
    End Property

    Friend Shared slotindex_lzone As Integer

    Public Property lzone() As String
        Get
            lzone = ic.StringByIndex(S10_addonkna1_allfields.slotindex_lzone)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_lzone) = Value
        End Set
    End Property

    Friend Shared slotindex_xzemp As Integer

    Public Property xzemp() As String
        Get
            xzemp = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xzemp)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xzemp) = Value
        End Set
    End Property

    Friend Shared slotindex_vbund As Integer

    Public Property vbund() As String
        Get
            vbund = ic.StringByIndex(S10_addonkna1_allfields.slotindex_vbund)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_vbund) = Value
        End Set
    End Property

    ''' <summary>
    ''' stceg follows vbund in both lists, and its Get and Set use only this field.
    ''' </summary>
    Friend Shared slotindex_stceg As Integer

    Public Property stceg() As String
        Get
            stceg = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stceg)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stceg) = Value
        End Set
    End Property

    ''' <summary>
    ''' dear1 to dear5 start here. dear6 is declared near the end with its own field.
    ''' </summary>
    Friend Shared slotindex_dear1 As Integer

    Public Property dear1() As String
        Get
            dear1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear1) = Value
        End Set
    End Property

    Friend Shared slotindex_dear2 As Integer

    Public Property dear2() As String
        Get
            dear2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear2) = Value
        End Set
    End Property

    Friend Shared slotindex_dear3 As Integer

    Public Property dear3() As String
        Get
            dear3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear3) = Value
        End Set
    End Property

    Friend Shared slotindex_dear4 As Integer

    Public Property dear4() As String
        Get
            dear4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear4) = Value
        End Set
    End Property

    Friend Shared slotindex_dear5 As Integer

    Public Property dear5() As String
        Get
            dear5 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear5)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear5) = Value
        End Set
    End Property

    Friend Shared slotindex_gform As Integer

    Public Property gform() As String
        Get
            gform = ic.StringByIndex(S10_addonkna1_allfields.slotindex_gform)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_gform) = Value
        End Set
    End Property

    ''' <summary>
    ''' bran1 to bran5 are five properties with five index fields, declared in a row like their
    ''' lookups.
    ''' </summary>
    Friend Shared slotindex_bran1 As Integer

    Public Property bran1() As String
        Get
            bran1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran1) = Value
        End Set
    End Property

    Friend Shared slotindex_bran2 As Integer

    Public Property bran2() As String
        Get
            bran2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran2) = Value
        End Set
    End Property

    Friend Shared slotindex_bran3 As Integer

    Public Property bran3() As String
        Get
            bran3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran3) = Value
        End Set
    End Property

    Friend Shared slotindex_bran4 As Integer

    Public Property bran4() As String
        Get
            bran4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran4) = Value
        End Set
    End Property

    Friend Shared slotindex_bran5 As Integer

    Public Property bran5() As String
        Get
            bran5 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran5)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_bran5) = Value
        End Set
    End Property

    ''' <summary>
    ''' ekont is the last String field before the Decimal umsat.
    ''' </summary>
    Friend Shared slotindex_ekont As Integer

    Public Property ekont() As String
        Get
            ekont = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ekont)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ekont) = Value
        End Set
    End Property

    ''' <summary>
    ''' One of the two Decimal fields. The other is umsa1.
    ''' </summary>
    Friend Shared slotindex_umsat As Integer

    ''' <summary>
    ''' This reads and writes through DecimalByIndex, so callers get a Decimal rather than text.
    ''' Keep Get and Set on the same accessor family.
    ''' </summary>
    Public Property umsat() As Decimal
        Get
            ' Decimal is a value type, so this property always returns a number and cannot return
            ' Nothing to mark an empty slot.
            umsat = ic.DecimalByIndex(S10_addonkna1_allfields.slotindex_umsat)
        End Get
        Set(ByVal Value As Decimal)
            ' Assigning Nothing to umsat reaches this line as 0, because a Decimal parameter
            ' cannot hold a null.
            ic.DecimalByIndex(S10_addonkna1_allfields.slotindex_umsat) = Value
        End Set
    End Property

    ''' <summary>
    ''' umjah is declared as a String, unlike umsat just before it, so its slot is read through
    ''' StringByIndex.
    ''' </summary>
    Friend Shared slotindex_umjah As Integer

    Public Property umjah() As String
        Get
            umjah = ic.StringByIndex(S10_addonkna1_allfields.slotindex_umjah)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_umjah) = Value
        End Set
    End Property

    ''' <summary>
    ''' uwaer is a String field. Its slot is unrelated to umsat's, even though they are declared
    ''' close together.
    ''' </summary>
    Friend Shared slotindex_uwaer As Integer

    Public Property uwaer() As String
        Get
            uwaer = ic.StringByIndex(S10_addonkna1_allfields.slotindex_uwaer)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_uwaer) = Value
        End Set
    End Property

    ''' <summary>
    ''' jmzah and jmjah, just below, are separate String fields with separate lookups.
    ''' </summary>
    Friend Shared slotindex_jmzah As Integer

    Public Property jmzah() As String
        Get
            jmzah = ic.StringByIndex(S10_addonkna1_allfields.slotindex_jmzah)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_jmzah) = Value
        End Set
    End Property

    Friend Shared slotindex_jmjah As Integer

    Public Property jmjah() As String
        Get
            jmjah = ic.StringByIndex(S10_addonkna1_allfields.slotindex_jmjah)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_jmjah) = Value
        End Set
    End Property

    ''' <summary>
    ''' katr1 to katr10 are ten separate properties, each with its own index field.
    ''' </summary>
    Friend Shared slotindex_katr1 As Integer

    Public Property katr1() As String
        Get
            katr1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr1) = Value
        End Set
    End Property

    Friend Shared slotindex_katr2 As Integer

    Public Property katr2() As String
        Get
            katr2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr2) = Value
        End Set
    End Property

    Friend Shared slotindex_katr3 As Integer

    Public Property katr3() As String
        Get
            katr3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr3) = Value
        End Set
    End Property

    Friend Shared slotindex_katr4 As Integer

    Public Property katr4() As String
        Get
            katr4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr4) = Value
        End Set
    End Property

    Friend Shared slotindex_katr5 As Integer

    Public Property katr5() As String
        Get
            katr5 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr5)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr5) = Value
        End Set
    End Property

    Friend Shared slotindex_katr6 As Integer

    Public Property katr6() As String
        Get
            katr6 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr6)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr6) = Value
        End Set
    End Property

    Friend Shared slotindex_katr7 As Integer

    Public Property katr7() As String
        Get
            katr7 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr7)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr7) = Value
        End Set
    End Property

    Friend Shared slotindex_katr8 As Integer

    Public Property katr8() As String
        Get
            katr8 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr8)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr8) = Value
        End Set
    End Property

    Friend Shared slotindex_katr9 As Integer

    Public Property katr9() As String
        Get
            katr9 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr9)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr9) = Value
        End Set
    End Property

    ''' <summary>
    ''' This field is named katr10, not katr1 with a 0 added, and it is filled only by the lookup
    ''' that passes "katr10".
    ''' </summary>
    Friend Shared slotindex_katr10 As Integer

    Public Property katr10() As String
        Get
            ' Worked case: if the katr10 lookup stored 95, this Get reads ic.StringByIndex(95),
            ' and katr1 reads whatever its own field holds.
            katr10 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr10)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_katr10) = Value
        End Set
    End Property

    ''' <summary>
    ''' stkza, stkzu and stkzn are three separate fields, and stkzn is declared apart from the other
    ''' two.
    ''' </summary>
    Friend Shared slotindex_stkzn As Integer

    Public Property stkzn() As String
        Get
            stkzn = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkzn)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stkzn) = Value
        End Set
    End Property

    ''' <summary>
    ''' This is Decimal, like umsat, and uses the same DecimalByIndex accessors.
    ''' </summary>
    Friend Shared slotindex_umsa1 As Integer

    ''' <summary>
    ''' As with umsat, assigning Nothing stores 0, and reads always return a Decimal.
    ''' </summary>
    Public Property umsa1() As Decimal
        Get
            umsa1 = ic.DecimalByIndex(S10_addonkna1_allfields.slotindex_umsa1)
        End Get
        Set(ByVal Value As Decimal)
            ' Worked case: assigning umsa1 = 12.5D passes 12.5D to DecimalByIndex at the umsa1
            ' index, and the next read goes through the same call and index.
            ic.DecimalByIndex(S10_addonkna1_allfields.slotindex_umsa1) = Value
        End Set
    End Property

    ''' <summary>
    ''' txjcd returns to the String pattern after the Decimal umsa1.
    ''' </summary>
    Friend Shared slotindex_txjcd As Integer

    Public Property txjcd() As String
        Get
            txjcd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_txjcd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_txjcd) = Value
        End Set
    End Property

    ''' <summary>
    ''' periv is a String field with its own index. Nothing in this class checks its content.
    ''' </summary>
    Friend Shared slotindex_periv As Integer

    Public Property periv() As String
        Get
            periv = ic.StringByIndex(S10_addonkna1_allfields.slotindex_periv)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_periv) = Value
        End Set
    End Property

    Friend Shared slotindex_abrvw As Integer

    Public Property abrvw() As String
        Get
            abrvw = ic.StringByIndex(S10_addonkna1_allfields.slotindex_abrvw)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_abrvw) = Value
        End Set
    End Property

    ''' <summary>
    ''' inspbydebi and inspatdebi are longer than most names here but follow the same pattern. Only
    ''' the spelling of the field and the string matters.
    ''' </summary>
    Friend Shared slotindex_inspbydebi As Integer

    Public Property inspbydebi() As String
        Get
            inspbydebi = ic.StringByIndex(S10_addonkna1_allfields.slotindex_inspbydebi)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_inspbydebi) = Value
        End Set
    End Property

    ''' <summary>
    ''' This field must be paired with the "inspatdebi" string, not "inspbydebi", or the two
    ''' properties would share or swap slots.
    ''' </summary>
    Friend Shared slotindex_inspatdebi As Integer

    Public Property inspatdebi() As String
        Get
            inspatdebi = ic.StringByIndex(S10_addonkna1_allfields.slotindex_inspatdebi)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_inspatdebi) = Value
        End Set
    End Property

    ''' <summary>
    ''' ktocd has its own field, separate from slotindex_ktokd declared much earlier.
    ''' </summary>
    Friend Shared slotindex_ktocd As Integer

    Public Property ktocd() As String
        Get
            ktocd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ktocd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ktocd) = Value
        End Set
    End Property

    Friend Shared slotindex_pfort As Integer

    Public Property pfort() As String
        Get
            pfort = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pfort)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pfort) = Value
        End Set
    End Property

    ''' <summary>
    ''' werks uses the same String accessors as its neighbours.
    ''' </summary>
    Friend Shared slotindex_werks As Integer

    Public Property werks() As String
        Get
            werks = ic.StringByIndex(S10_addonkna1_allfields.slotindex_werks)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_werks) = Value
        End Set
    End Property

    Friend Shared slotindex_dtams As Integer

    Public Property dtams() As String
        Get
            dtams = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dtams)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dtams) = Value
        End Set
    End Property

    Friend Shared slotindex_dtaws As Integer

    Public Property dtaws() As String
        Get
            dtaws = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dtaws)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dtaws) = Value
        End Set
    End Property

    ''' <summary>
    ''' duefl, like every index field, is one shared Integer and carries no per-instance state.
    ''' </summary>
    Friend Shared slotindex_duefl As Integer

    Public Property duefl() As String
        Get
            duefl = ic.StringByIndex(S10_addonkna1_allfields.slotindex_duefl)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_duefl) = Value
        End Set
    End Property

    Friend Shared slotindex_hzuor As Integer

    Public Property hzuor() As String
        Get
            hzuor = ic.StringByIndex(S10_addonkna1_allfields.slotindex_hzuor)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_hzuor) = Value
        End Set
    End Property

    ''' <summary>
    ''' sperz is separate from sperr declared earlier, and each has its own lookup.
    ''' </summary>
    Friend Shared slotindex_sperz As Integer

    Public Property sperz() As String
        Get
            sperz = ic.StringByIndex(S10_addonkna1_allfields.slotindex_sperz)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_sperz) = Value
        End Set
    End Property

    Friend Shared slotindex_etikg As Integer

    Public Property etikg() As String
        Get
            etikg = ic.StringByIndex(S10_addonkna1_allfields.slotindex_etikg)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_etikg) = Value
        End Set
    End Property

    Friend Shared slotindex_civve As Integer

    Public Property civve() As String
        Get
            civve = ic.StringByIndex(S10_addonkna1_allfields.slotindex_civve)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_civve) = Value
        End Set
    End Property

    Friend Shared slotindex_milve As Integer

    Public Property milve() As String
        Get
            milve = ic.StringByIndex(S10_addonkna1_allfields.slotindex_milve)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_milve) = Value
        End Set
    End Property

    ''' <summary>
    ''' kdkg1 to kdkg5 share only the pattern, and each reads and writes its own index.
    ''' </summary>
    Friend Shared slotindex_kdkg1 As Integer

    Public Property kdkg1() As String
        Get
            kdkg1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg1) = Value
        End Set
    End Property

    Friend Shared slotindex_kdkg2 As Integer

    Public Property kdkg2() As String
        Get
            kdkg2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg2) = Value
        End Set
    End Property

    Friend Shared slotindex_kdkg3 As Integer

    Public Property kdkg3() As String
        Get
            kdkg3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg3) = Value
        End Set
    End Property

    Friend Shared slotindex_kdkg4 As Integer

    Public Property kdkg4() As String
        Get
            kdkg4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg4) = Value
        End Set
    End Property

    Friend Shared slotindex_kdkg5 As Integer

    Public Property kdkg5() As String
        Get
            kdkg5 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg5)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_kdkg5) = Value
        End Set
    End Property

    ''' <summary>
    ''' xknza is a String field, filled by its own lookup in the same run as all the others.
    ''' </summary>
    Friend Shared slotindex_xknza As Integer

    Public Property xknza() As String
        Get
            xknza = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xknza)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xknza) = Value
        End Set
    End Property

    ''' <summary>
    ''' fityp follows xknza in both the lookup order and the declaration order.
    ''' </summary>
    Friend Shared slotindex_fityp As Integer

    Public Property fityp() As String
        Get
            fityp = ic.StringByIndex(S10_addonkna1_allfields.slotindex_fityp)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_fityp) = Value
        End Set
    End Property

    ''' <summary>
    ''' stcdt sits between the stcd digit fields, but its position is its own lookup result.
    ''' </summary>
    Friend Shared slotindex_stcdt As Integer

    Public Property stcdt() As String
        Get
            stcdt = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcdt)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcdt) = Value
        End Set
    End Property

    Friend Shared slotindex_stcd3 As Integer

    Public Property stcd3() As String
        Get
            stcd3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd3) = Value
        End Set
    End Property

    Friend Shared slotindex_stcd4 As Integer

    Public Property stcd4() As String
        Get
            stcd4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_stcd4) = Value
        End Set
    End Property

    ''' <summary>
    ''' xicms, xxipi and xsubt are declared together, each with a separate index field.
    ''' </summary>
    Friend Shared slotindex_xicms As Integer

    Public Property xicms() As String
        Get
            xicms = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xicms)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xicms) = Value
        End Set
    End Property

    Friend Shared slotindex_xxipi As Integer

    Public Property xxipi() As String
        Get
            xxipi = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xxipi)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xxipi) = Value
        End Set
    End Property

    Friend Shared slotindex_xsubt As Integer

    Public Property xsubt() As String
        Get
            xsubt = ic.StringByIndex(S10_addonkna1_allfields.slotindex_xsubt)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_xsubt) = Value
        End Set
    End Property

    Friend Shared slotindex_cfopc As Integer

    Public Property cfopc() As String
        Get
            cfopc = ic.StringByIndex(S10_addonkna1_allfields.slotindex_cfopc)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_cfopc) = Value
        End Set
    End Property

    Friend Shared slotindex_txlw1 As Integer

    Public Property txlw1() As String
        Get
            txlw1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_txlw1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_txlw1) = Value
        End Set
    End Property

    Friend Shared slotindex_txlw2 As Integer

    Public Property txlw2() As String
        Get
            txlw2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_txlw2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_txlw2) = Value
        End Set
    End Property

    ''' <summary>
    ''' ccc01 to ccc04 are four fields. The leading zero is part of each name.
    ''' </summary>
    Friend Shared slotindex_ccc01 As Integer

    Public Property ccc01() As String
        Get
            ccc01 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc01)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc01) = Value
        End Set
    End Property

    Friend Shared slotindex_ccc02 As Integer

    Public Property ccc02() As String
        Get
            ccc02 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc02)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc02) = Value
        End Set
    End Property

    Friend Shared slotindex_ccc03 As Integer

    Public Property ccc03() As String
        Get
            ccc03 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc03)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc03) = Value
        End Set
    End Property

    Friend Shared slotindex_ccc04 As Integer

    Public Property ccc04() As String
        Get
            ccc04 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc04)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_ccc04) = Value
        End Set
    End Property

    ''' <summary>
    ''' cassd is a String field like its neighbours, and nothing in this class checks its content.
    ''' </summary>
    Friend Shared slotindex_cassd As Integer

    Public Property cassd() As String
        Get
            cassd = ic.StringByIndex(S10_addonkna1_allfields.slotindex_cassd)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_cassd) = Value
        End Set
    End Property

    ''' <summary>
    ''' knurl is the last name before the underscored j_1kf group.
    ''' </summary>
    Friend Shared slotindex_knurl As Integer

    Public Property knurl() As String
        Get
            knurl = ic.StringByIndex(S10_addonkna1_allfields.slotindex_knurl)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_knurl) = Value
        End Set
    End Property

    ''' <summary>
    ''' The underscore is part of the identifier and of the string passed to IndexByName. Visual
    ''' Basic accepts it inside a name.
    ''' </summary>
    Friend Shared slotindex_j_1kfrepre As Integer

    Public Property j_1kfrepre() As String
        Get
            j_1kfrepre = ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kfrepre)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kfrepre) = Value
        End Set
    End Property

    ''' <summary>
    ''' j_1kftbus has its own index, separate from j_1kfrepre and j_1kftind.
    ''' </summary>
    Friend Shared slotindex_j_1kftbus As Integer

    Public Property j_1kftbus() As String
        Get
            j_1kftbus = ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kftbus)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kftbus) = Value
        End Set
    End Property

    Friend Shared slotindex_j_1kftind As Integer

    Public Property j_1kftind() As String
        Get
            j_1kftind = ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kftind)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_j_1kftind) = Value
        End Set
    End Property

    ''' <summary>
    ''' alc has only three letters, and the length of a name plays no part in the pattern.
    ''' </summary>
    Friend Shared slotindex_alc As Integer

    Public Property alc() As String
        Get
            alc = ic.StringByIndex(S10_addonkna1_allfields.slotindex_alc)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_alc) = Value
        End Set
    End Property

    ''' <summary>
    ''' pmt_office keeps its underscore in the field, the property and the lookup string alike.
    ''' </summary>
    Friend Shared slotindex_pmt_office As Integer

    Public Property pmt_office() As String
        Get
            pmt_office = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pmt_office)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pmt_office) = Value
        End Set
    End Property

    ''' <summary>
    ''' fee_schedule follows the same three-part pairing as pmt_office.
    ''' </summary>
    Friend Shared slotindex_fee_schedule As Integer

    Public Property fee_schedule() As String
        Get
            fee_schedule = ic.StringByIndex(S10_addonkna1_allfields.slotindex_fee_schedule)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_fee_schedule) = Value
        End Set
    End Property

    ''' <summary>
    ''' duns is separate from duns4, declared further down, and each has its own lookup.
    ''' </summary>
    Friend Shared slotindex_duns As Integer

    Public Property duns() As String
        Get
            duns = ic.StringByIndex(S10_addonkna1_allfields.slotindex_duns)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_duns) = Value
        End Set
    End Property

    Friend Shared slotindex_confs As Integer

    Public Property confs() As String
        Get
            confs = ic.StringByIndex(S10_addonkna1_allfields.slotindex_confs)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_confs) = Value
        End Set
    End Property

    ''' <summary>
    ''' This is a Date field read through DateByIndex, the same as erdat. The neighbouring uptim
    ''' stays a String.
    ''' </summary>
    Friend Shared slotindex_updat As Integer

    ''' <summary>
    ''' updat is a Date like erdat, so an assigned Nothing becomes Date.MinValue and reads never
    ''' return Nothing.
    ''' </summary>
    Public Property updat() As Date
        Get
            ' DateByIndex is used in both halves here, so a Date written through updat is read
            ' back through the same accessor and index.
            updat = ic.DateByIndex(S10_addonkna1_allfields.slotindex_updat)
        End Get
        Set(ByVal Value As Date)
            ic.DateByIndex(S10_addonkna1_allfields.slotindex_updat) = Value
        End Set
    End Property

    Friend Shared slotindex_uptim As Integer

    ''' <summary>
    ''' uptim is declared as a String, so its slot is read as text, unlike updat beside it.
    ''' </summary>
    Public Property uptim() As String
        Get
            uptim = ic.StringByIndex(S10_addonkna1_allfields.slotindex_uptim)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_uptim) = Value
        End Set
    End Property

    ''' <summary>
    ''' nodel is a String field, read and written through StringByIndex only.
    ''' </summary>
    Friend Shared slotindex_nodel As Integer

    Public Property nodel() As String
        Get
            nodel = ic.StringByIndex(S10_addonkna1_allfields.slotindex_nodel)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_nodel) = Value
        End Set
    End Property

    ''' <summary>
    ''' This field is separate from dear1 to dear5 declared earlier, and only the dear6 lookup fills
    ''' it.
    ''' </summary>
    Friend Shared slotindex_dear6 As Integer

    Public Property dear6() As String
        Get
            dear6 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear6)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_dear6) = Value
        End Set
    End Property

    ''' <summary>
    ''' duns4 is independent of duns, and a write to one leaves the other's slot unchanged.
    ''' </summary>
    Friend Shared slotindex_duns4 As Integer

    Public Property duns4() As String
        Get
            duns4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_duns4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_duns4) = Value
        End Set
    End Property

    ''' <summary>
    ''' psofg begins the pso-named fields that end the class. Each has its own lookup and index.
    ''' </summary>
    Friend Shared slotindex_psofg As Integer

    Public Property psofg() As String
        Get
            psofg = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psofg)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psofg) = Value
        End Set
    End Property

    Friend Shared slotindex_psois As Integer

    Public Property psois() As String
        Get
            psois = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psois)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psois) = Value
        End Set
    End Property

    ''' <summary>
    ''' pson1 to pson3 are three fields, each paired only with its own lookup string.
    ''' </summary>
    Friend Shared slotindex_pson1 As Integer

    Public Property pson1() As String
        Get
            pson1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson1) = Value
        End Set
    End Property

    Friend Shared slotindex_pson2 As Integer

    Public Property pson2() As String
        Get
            pson2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson2) = Value
        End Set
    End Property

    Friend Shared slotindex_pson3 As Integer

    Public Property pson3() As String
        Get
            pson3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_pson3) = Value
        End Set
    End Property

    ''' <summary>
    ''' psovn, psotl, psohs and psost follow the pson group, each with its own index field.
    ''' </summary>
    Friend Shared slotindex_psovn As Integer

    Public Property psovn() As String
        Get
            psovn = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psovn)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psovn) = Value
        End Set
    End Property

    Friend Shared slotindex_psotl As Integer

    Public Property psotl() As String
        Get
            psotl = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psotl)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psotl) = Value
        End Set
    End Property

    Friend Shared slotindex_psohs As Integer

    Public Property psohs() As String
        Get
            psohs = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psohs)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psohs) = Value
        End Set
    End Property

    Friend Shared slotindex_psost As Integer

    Public Property psost() As String
        Get
            psost = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psost)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psost) = Value
        End Set
    End Property

    ''' <summary>
    ''' psoo1 to psoo5 are the last five properties, and they follow the same String pattern.
    ''' </summary>
    Friend Shared slotindex_psoo1 As Integer

    Public Property psoo1() As String
        Get
            psoo1 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo1) = Value
        End Set
    End Property

    Friend Shared slotindex_psoo2 As Integer

    Public Property psoo2() As String
        Get
            psoo2 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo2)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo2) = Value
        End Set
    End Property

    Friend Shared slotindex_psoo3 As Integer

    Public Property psoo3() As String
        Get
            psoo3 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo3)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo3) = Value
        End Set
    End Property

    Friend Shared slotindex_psoo4 As Integer

    Public Property psoo4() As String
        Get
            psoo4 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo4)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo4) = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the last index field. Its lookup is the final line of Initialize_slotindex, so it is
    ''' the last field to receive a new value on each run.
    ''' </summary>
    Friend Shared slotindex_psoo5 As Integer

    Public Property psoo5() As String
        Get
            ' Worked case: if Initialize_slotindex failed with an exception before its last line,
            ' this Get still uses the value psoo5 held before that run, which is 0 on a first
            ' attempt.
            psoo5 = ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo5)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(S10_addonkna1_allfields.slotindex_psoo5) = Value
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new S10_Slots_addonkna1_allfields around this instance's ic container, so
    ''' repeated calls return different wrapper objects over the same container.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonkna1_allfields
        ' Only ic is passed in. Neither the Shared indices nor Initialize_slotindex are used here,
        ' so Slot can be called before the indices are filled.
        Return New S10_Slots_addonkna1_allfields(ic)
    End Function

End Class
