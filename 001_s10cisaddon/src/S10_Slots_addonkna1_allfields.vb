'Class addonkna1_allfields
Public Class S10_Slots_addonkna1_allfields
   ''' <summary>
   ''' Wrapper that hands out NormeLor.Slot objects for the fields of one addonkna1_allfields object
   ''' instead of plain values. It stores nothing except the object in ic. Every property looks up
   ''' its index on S10_addonkna1_allfields at the moment it is read. So a wrapper built before
   ''' those indices are assigned still returns the right slots once they are. Reassigning the
   ''' public ic field retargets every property at once.
   ''' </summary>
   Public ic As NormeLor.SmaragdObject
   ''' <summary>
   ''' The constructor keeps the passed object and does no check. A Nothing argument only shows up
   ''' as a NullReferenceException when a property is first read and SlotByIndex is called on it.
   ''' </summary>
   Sub New(myic As NormeLor.SmaragdObject)
      ' Storing the argument is all the constructor does. No slot is resolved and no index field
      ' is read here, so a wrapper can be built while the index fields still hold values
      ' SlotByIndex would reject; the problem only appears at the first property read.
      Me.ic = myic
   End Sub
   ''' <summary>
   ''' The index fields are reached through the type name, so they are Shared: one set of indices
   ''' serves every wrapper of this class. The slotindex_kunnr used here belongs to
   ''' S10_addonkna1_allfields alone. The fields of the same name on the other wrapper classes are
   ''' resolved separately and are not interchangeable with it.
   ''' </summary>
   Public ReadOnly Property kunnr() As NormeLor.Slot
      Get
         ' The lookup runs every time the getter runs, and ic is read at that moment. A Slot a
         ' caller has already received keeps whatever SlotByIndex returned then. Reassigning ic
         ' afterwards changes what the next read of kunnr returns, not what the caller already
         ' holds.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kunnr)
      End Get
   End Property
   ''' <summary>
   ''' ReadOnly only stops callers from replacing the Slot a property returns. Whether the slot's
   ''' content can be changed through it is up to NormeLor.Slot. Declaration order in this class does
   ''' not have to follow slot order in the object, because each property is tied to its slot only
   ''' through its own index field.
   ''' </summary>
   Public ReadOnly Property land1() As NormeLor.Slot
      Get
         ' The getter adds no range check, no fallback and no exception handling of its own. When
         ' slotindex_land1 holds a value SlotByIndex does not accept, whatever SlotByIndex does in
         ' that case reaches the caller unchanged, at this read.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_land1)
      End Get
   End Property
   ''' <summary>
   ''' The numbered fields are separate slots, each with its own index field. The digit is part of
   ''' the name, not an offset, so name2 is not found by adding 1 to the index of name1. Adding
   ''' another numbered field needs both a property and a matching index field.
   ''' </summary>
   Public ReadOnly Property name1() As NormeLor.Slot
      Get
         ' Worked case: if slotindex_name1 holds 3 when this line runs, the result is
         ' ic.SlotByIndex(3). If the index field is later set to 4, the next read through the same
         ' wrapper returns ic.SlotByIndex(4). The wrapper is not rebuilt or told about the change.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_name1)
      End Get
   End Property
   Public ReadOnly Property name2() As NormeLor.Slot
      Get
         ' Nothing keeps two index fields distinct. If slotindex_name1 and slotindex_name2 held
         ' the same number, name1 and name2 would both hand back whatever SlotByIndex gives for
         ' that one index.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_name2)
      End Get
   End Property
   Public ReadOnly Property ort01() As NormeLor.Slot
      Get
         ' No property checks that the slot it returns belongs to the field its name suggests. The
         ' pairing of ort01 with its slot rests entirely on the number held in slotindex_ort01.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ort01)
      End Get
   End Property
   Public ReadOnly Property pstlz() As NormeLor.Slot
      Get
         ' pstlz and pstl2 differ by one character, and so do their index fields. A getter that
         ' named the other field would still compile and would quietly return the neighbouring
         ' slot, so edits near these two need a close look at the field name.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pstlz)
      End Get
   End Property
   Public ReadOnly Property regio() As NormeLor.Slot
      Get
         ' Each read costs one SlotByIndex call. A caller that reads regio many times in a loop
         ' can keep the returned Slot in a local variable instead, as long as ic is not reassigned
         ' while that local is in use.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_regio)
      End Get
   End Property
   Public ReadOnly Property sortl() As NormeLor.Slot
      Get
         ' ic is a public field read here with no locking. When one thread may reassign ic while
         ' another reads properties, the two need synchronisation of their own, because nothing in
         ' this class orders the write against the read.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_sortl)
      End Get
   End Property
   Public ReadOnly Property stras() As NormeLor.Slot
      Get
         ' Nothing here tells an unfilled slot apart from a filled one. What the returned Slot
         ' reports for an object whose stras was never set is decided by SlotByIndex and
         ' NormeLor.Slot, not by this getter.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stras)
      End Get
   End Property
   Public ReadOnly Property telf1() As NormeLor.Slot
      Get
         ' telf1, telf2, telfx, telbx, teltx and telx1 have names that are easy to mix up, and
         ' each getter is tied to its slot only by the spelling of its index field. A swapped name
         ' compiles without complaint and returns another of these slots.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_telf1)
      End Get
   End Property
   Public ReadOnly Property telfx() As NormeLor.Slot
      Get
         ' Worked case: with ic pointing at object A, a read of telfx returns
         ' A.SlotByIndex(slotindex_telfx). After ic is set to object B, the same read returns
         ' B.SlotByIndex(slotindex_telfx). Both reads use the same index, because the index does
         ' not depend on ic.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_telfx)
      End Get
   End Property
   Public ReadOnly Property xcpdk() As NormeLor.Slot
      Get
         ' The getter returns the Slot as it comes, whatever kind of value the slot holds. Any
         ' conversion of its content to a flag, text or number is done by the caller or by
         ' NormeLor.Slot, never in this class.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xcpdk)
      End Get
   End Property
   Public ReadOnly Property adrnr() As NormeLor.Slot
      Get
         ' Setting ic to Nothing after construction makes this read, and every other read in the
         ' class, fail the same way a Nothing constructor argument does. The wrapper keeps no
         ' earlier object to fall back on.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_adrnr)
      End Get
   End Property
   Public ReadOnly Property mcod1() As NormeLor.Slot
      Get
         ' mcod1, mcod2 and mcod3 each read their own index field. If those fields held, say, 12,
         ' 40 and 7, the three properties would return ic.SlotByIndex(12), ic.SlotByIndex(40) and
         ' ic.SlotByIndex(7). The order of the numbers plays no part.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_mcod1)
      End Get
   End Property
   Public ReadOnly Property mcod2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_mcod2)
      End Get
   End Property
   Public ReadOnly Property mcod3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_mcod3)
      End Get
   End Property
   Public ReadOnly Property anred() As NormeLor.Slot
      Get
         ' The getter changes nothing in the wrapper: it does not touch ic or any index field. As
         ' far as this class is concerned, its properties can be read in any order and any number
         ' of times without one read altering what another returns.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_anred)
      End Get
   End Property
   Public ReadOnly Property aufsd() As NormeLor.Slot
      Get
         ' Because the property has no setter, an assignment such as w.aufsd = someSlot is
         ' rejected by the compiler. A change to the field has to go through a Slot object, such
         ' as the one this getter returns, or through ic itself.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_aufsd)
      End Get
   End Property
   Public ReadOnly Property bahne() As NormeLor.Slot
      Get
         ' Two wrappers built on the same object return slots of that one object for bahne.
         ' Nothing here tracks how many wrappers exist or keeps their reads apart.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bahne)
      End Get
   End Property
   Public ReadOnly Property bahns() As NormeLor.Slot
      Get
         ' ic is typed only as NormeLor.SmaragdObject, so it can be pointed at an object laid out
         ' for some other class. The indices of S10_addonkna1_allfields are then applied to that
         ' object anyway, and bahns reads whatever slot sits at that index there.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bahns)
      End Get
   End Property
   Public ReadOnly Property bbbnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bbbnr)
      End Get
   End Property
   Public ReadOnly Property bbsnr() As NormeLor.Slot
      Get
         ' Code that assigns the index fields has to finish before the first read whose result
         ' matters. A read made in between uses whatever slotindex_bbsnr held at that moment.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bbsnr)
      End Get
   End Property
   Public ReadOnly Property begru() As NormeLor.Slot
      Get
         ' Any exception raised inside SlotByIndex passes straight through the getter. The getter
         ' changed no state before the call, so the same property can be read again once the cause
         ' is removed.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_begru)
      End Get
   End Property
   Public ReadOnly Property brsch() As NormeLor.Slot
      Get
         ' A caller that tests the result for Nothing sees exactly what SlotByIndex returned. This
         ' getter never substitutes Nothing or a default Slot of its own.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_brsch)
      End Get
   End Property
   Public ReadOnly Property bubkz() As NormeLor.Slot
      Get
         ' Because each read calls SlotByIndex, showing this wrapper in a debugger's watch or
         ' locals window runs that call once for every property displayed.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bubkz)
      End Get
   End Property
   Public ReadOnly Property datlt() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_datlt)
      End Get
   End Property
   Public ReadOnly Property erdat() As NormeLor.Slot
      Get
         ' Whether two reads of erdat on the same object give the same Slot instance, so that Is
         ' treats them as equal, depends on SlotByIndex. The getter does not cache or reuse an
         ' earlier result.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_erdat)
      End Get
   End Property
   Public ReadOnly Property ernam() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ernam)
      End Get
   End Property
   Public ReadOnly Property exabl() As NormeLor.Slot
      Get
         ' The class offers no loop over its properties. Code that needs every field in turn has
         ' to read each property by name, or call ic.SlotByIndex itself with each index field.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_exabl)
      End Get
   End Property
   Public ReadOnly Property faksd() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_faksd)
      End Get
   End Property
   Public ReadOnly Property fiskn() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_fiskn)
      End Get
   End Property
   Public ReadOnly Property knazk() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_knazk)
      End Get
   End Property
   Public ReadOnly Property knrza() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_knrza)
      End Get
   End Property
   Public ReadOnly Property konzs() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_konzs)
      End Get
   End Property
   Public ReadOnly Property ktokd() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ktokd)
      End Get
   End Property
   Public ReadOnly Property kukla() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kukla)
      End Get
   End Property
   Public ReadOnly Property lifnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_lifnr)
      End Get
   End Property
   Public ReadOnly Property lifsd() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_lifsd)
      End Get
   End Property
   Public ReadOnly Property locco() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_locco)
      End Get
   End Property
   Public ReadOnly Property loevm() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_loevm)
      End Get
   End Property
   ''' <summary>
   ''' name3 and name4 are declared here, apart from name1 and name2. Where a property sits in this
   ''' file says nothing about where its slot lies.
   ''' </summary>
   Public ReadOnly Property name3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_name3)
      End Get
   End Property
   Public ReadOnly Property name4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_name4)
      End Get
   End Property
   Public ReadOnly Property niels() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_niels)
      End Get
   End Property
   Public ReadOnly Property ort02() As NormeLor.Slot
      Get
         ' ort02 is a separate lookup from ort01. Reading both takes two SlotByIndex calls on ic,
         ' and if another thread reassigns ic between them, the two slots can come from different
         ' objects.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ort02)
      End Get
   End Property
   Public ReadOnly Property pfach() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pfach)
      End Get
   End Property
   Public ReadOnly Property pstl2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pstl2)
      End Get
   End Property
   Public ReadOnly Property counc() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_counc)
      End Get
   End Property
   Public ReadOnly Property cityc() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_cityc)
      End Get
   End Property
   Public ReadOnly Property rpmkr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_rpmkr)
      End Get
   End Property
   Public ReadOnly Property sperr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_sperr)
      End Get
   End Property
   Public ReadOnly Property spras() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_spras)
      End Get
   End Property
   Public ReadOnly Property stcd1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stcd1)
      End Get
   End Property
   Public ReadOnly Property stcd2() As NormeLor.Slot
      Get
         ' For a consistent set of several fields, a caller can copy ic into a local once and call
         ' SlotByIndex on that local with each index field. Reading the properties one by one goes
         ' back to ic each time.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stcd2)
      End Get
   End Property
   Public ReadOnly Property stkza() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stkza)
      End Get
   End Property
   Public ReadOnly Property stkzu() As NormeLor.Slot
      Get
         ' stkza, stkzu and stkzn share a prefix and differ in the last letter only. Each getter
         ' must name the index field that matches its own name exactly, since a crossed name
         ' compiles.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stkzu)
      End Get
   End Property
   Public ReadOnly Property telbx() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_telbx)
      End Get
   End Property
   Public ReadOnly Property telf2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_telf2)
      End Get
   End Property
   Public ReadOnly Property teltx() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_teltx)
      End Get
   End Property
   Public ReadOnly Property telx1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_telx1)
      End Get
   End Property
   Public ReadOnly Property lzone() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_lzone)
      End Get
   End Property
   Public ReadOnly Property xzemp() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xzemp)
      End Get
   End Property
   Public ReadOnly Property vbund() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_vbund)
      End Get
   End Property
   Public ReadOnly Property stceg() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stceg)
      End Get
   End Property
   ''' <summary>
   ''' dear1 to dear5 are declared together, but dear6 comes much further down. As with the other
   ''' numbered groups, each has an index of its own.
   ''' </summary>
   Public ReadOnly Property dear1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear1)
      End Get
   End Property
   Public ReadOnly Property dear2() As NormeLor.Slot
      Get
         ' A getter copied from a neighbour needs its index field name changed as well. If dear2
         ' still read slotindex_dear1, it would compile and return the dear1 slot.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear2)
      End Get
   End Property
   Public ReadOnly Property dear3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear3)
      End Get
   End Property
   Public ReadOnly Property dear4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear4)
      End Get
   End Property
   Public ReadOnly Property dear5() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear5)
      End Get
   End Property
   Public ReadOnly Property gform() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_gform)
      End Get
   End Property
   ''' <summary>
   ''' bran1 to bran5 are five independent slots. Changing one index field affects only the property
   ''' that reads it.
   ''' </summary>
   Public ReadOnly Property bran1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bran1)
      End Get
   End Property
   Public ReadOnly Property bran2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bran2)
      End Get
   End Property
   Public ReadOnly Property bran3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bran3)
      End Get
   End Property
   Public ReadOnly Property bran4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bran4)
      End Get
   End Property
   Public ReadOnly Property bran5() As NormeLor.Slot
      Get
         ' There is no indexed accessor such as bran(i), so a caller that goes through bran1 to
         ' bran5 in turn has to name each property or each index field explicitly.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_bran5)
      End Get
   End Property
   Public ReadOnly Property ekont() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ekont)
      End Get
   End Property
   Public ReadOnly Property umsat() As NormeLor.Slot
      Get
         ' umsat and umsa1 differ by one character and are declared far apart. Check the index
         ' field name when editing either getter.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_umsat)
      End Get
   End Property
   Public ReadOnly Property umjah() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_umjah)
      End Get
   End Property
   Public ReadOnly Property uwaer() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_uwaer)
      End Get
   End Property
   Public ReadOnly Property jmzah() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_jmzah)
      End Get
   End Property
   Public ReadOnly Property jmjah() As NormeLor.Slot
      Get
         ' jmjah and umjah differ only in their first letter. Each reads its own index field, and
         ' swapping those names would compile without a warning.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_jmjah)
      End Get
   End Property
   ''' <summary>
   ''' katr1 to katr10 follow the same rule: ten properties, ten index fields, no arithmetic between
   ''' them.
   ''' </summary>
   Public ReadOnly Property katr1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr1)
      End Get
   End Property
   Public ReadOnly Property katr2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr2)
      End Get
   End Property
   Public ReadOnly Property katr3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr3)
      End Get
   End Property
   Public ReadOnly Property katr4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr4)
      End Get
   End Property
   Public ReadOnly Property katr5() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr5)
      End Get
   End Property
   Public ReadOnly Property katr6() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr6)
      End Get
   End Property
   Public ReadOnly Property katr7() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr7)
      End Get
   End Property
   Public ReadOnly Property katr8() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr8)
      End Get
   End Property
   Public ReadOnly Property katr9() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr9)
      End Get
   End Property
   Public ReadOnly Property katr10() As NormeLor.Slot
      Get
         ' katr1 to katr10 cannot be reached by number through this class. A loop over them has to
         ' list all ten properties or their ten index fields.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_katr10)
      End Get
   End Property
   Public ReadOnly Property stkzn() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stkzn)
      End Get
   End Property
   Public ReadOnly Property umsa1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_umsa1)
      End Get
   End Property
   Public ReadOnly Property txjcd() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_txjcd)
      End Get
   End Property
   Public ReadOnly Property periv() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_periv)
      End Get
   End Property
   Public ReadOnly Property abrvw() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_abrvw)
      End Get
   End Property
   Public ReadOnly Property inspbydebi() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_inspbydebi)
      End Get
   End Property
   Public ReadOnly Property inspatdebi() As NormeLor.Slot
      Get
         ' inspatdebi and inspbydebi differ only in the middle of the name, and so do their index
         ' fields. A getter must read the one matching its own name.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_inspatdebi)
      End Get
   End Property
   Public ReadOnly Property ktocd() As NormeLor.Slot
      Get
         ' ktocd and ktokd, declared far apart, differ by one letter. Each getter must name its
         ' own index field, and a crossed name would compile.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ktocd)
      End Get
   End Property
   Public ReadOnly Property pfort() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pfort)
      End Get
   End Property
   Public ReadOnly Property werks() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_werks)
      End Get
   End Property
   Public ReadOnly Property dtams() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dtams)
      End Get
   End Property
   Public ReadOnly Property dtaws() As NormeLor.Slot
      Get
         ' dtaws and dtams differ by one letter. Like every getter here, this one reads the index
         ' field spelled slotindex_ followed by the property name exactly.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dtaws)
      End Get
   End Property
   Public ReadOnly Property duefl() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_duefl)
      End Get
   End Property
   Public ReadOnly Property hzuor() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_hzuor)
      End Get
   End Property
   Public ReadOnly Property sperz() As NormeLor.Slot
      Get
         ' sperz and sperr are separate slots reached through separate index fields. Reading one
         ' tells nothing about the other.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_sperz)
      End Get
   End Property
   Public ReadOnly Property etikg() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_etikg)
      End Get
   End Property
   Public ReadOnly Property civve() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_civve)
      End Get
   End Property
   Public ReadOnly Property milve() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_milve)
      End Get
   End Property
   ''' <summary>
   ''' kdkg1 to kdkg5 are looked up one by one like every other property here. None is computed from
   ''' a neighbouring index.
   ''' </summary>
   Public ReadOnly Property kdkg1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kdkg1)
      End Get
   End Property
   Public ReadOnly Property kdkg2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kdkg2)
      End Get
   End Property
   Public ReadOnly Property kdkg3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kdkg3)
      End Get
   End Property
   Public ReadOnly Property kdkg4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kdkg4)
      End Get
   End Property
   Public ReadOnly Property kdkg5() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_kdkg5)
      End Get
   End Property
   Public ReadOnly Property xknza() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xknza)
      End Get
   End Property
   Public ReadOnly Property fityp() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_fityp)
      End Get
   End Property
   Public ReadOnly Property stcdt() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stcdt)
      End Get
   End Property
   Public ReadOnly Property stcd3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stcd3)
      End Get
   End Property
   Public ReadOnly Property stcd4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_stcd4)
      End Get
   End Property
   Public ReadOnly Property xicms() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xicms)
      End Get
   End Property
   Public ReadOnly Property xxipi() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xxipi)
      End Get
   End Property
   Public ReadOnly Property xsubt() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_xsubt)
      End Get
   End Property
   Public ReadOnly Property cfopc() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_cfopc)
      End Get
   End Property
   Public ReadOnly Property txlw1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_txlw1)
      End Get
   End Property
   Public ReadOnly Property txlw2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_txlw2)
      End Get
   End Property
   Public ReadOnly Property ccc01() As NormeLor.Slot
      Get
         ' These names are padded to two digits, unlike katr1 to katr10. This getter reads
         ' slotindex_ccc01 with the padding, and a reference spelled without it would name a
         ' different field.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ccc01)
      End Get
   End Property
   Public ReadOnly Property ccc02() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ccc02)
      End Get
   End Property
   Public ReadOnly Property ccc03() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ccc03)
      End Get
   End Property
   Public ReadOnly Property ccc04() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_ccc04)
      End Get
   End Property
   Public ReadOnly Property cassd() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_cassd)
      End Get
   End Property
   Public ReadOnly Property knurl() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_knurl)
      End Get
   End Property
   ''' <summary>
   ''' The underscores in these names are part of the index field names on S10_addonkna1_allfields.
   ''' A property and its index field have to be renamed together, or the property stops compiling.
   ''' </summary>
   Public ReadOnly Property j_1kfrepre() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_j_1kfrepre)
      End Get
   End Property
   Public ReadOnly Property j_1kftbus() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_j_1kftbus)
      End Get
   End Property
   Public ReadOnly Property j_1kftind() As NormeLor.Slot
      Get
         ' j_1kftind and j_1kftbus share everything but the last three letters. Each must keep its
         ' own index field.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_j_1kftind)
      End Get
   End Property
   Public ReadOnly Property alc() As NormeLor.Slot
      Get
         ' alc follows the same rule as every property here: its index field name is slotindex_
         ' followed by the property name exactly. That rule is the only link between the two.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_alc)
      End Get
   End Property
   Public ReadOnly Property pmt_office() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pmt_office)
      End Get
   End Property
   Public ReadOnly Property fee_schedule() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_fee_schedule)
      End Get
   End Property
   Public ReadOnly Property duns() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_duns)
      End Get
   End Property
   Public ReadOnly Property confs() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_confs)
      End Get
   End Property
   Public ReadOnly Property updat() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_updat)
      End Get
   End Property
   Public ReadOnly Property uptim() As NormeLor.Slot
      Get
         ' updat and uptim are two independent reads from ic. Nothing here combines their slots
         ' into one value or keeps them in step.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_uptim)
      End Get
   End Property
   Public ReadOnly Property nodel() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_nodel)
      End Get
   End Property
   ''' <summary>
   ''' dear6 reads its own index field, not one derived from dear5.
   ''' </summary>
   Public ReadOnly Property dear6() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_dear6)
      End Get
   End Property
   ''' <summary>
   ''' duns4 and duns are two different slots with two different index fields.
   ''' </summary>
   Public ReadOnly Property duns4() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_duns4)
      End Get
   End Property
   Public ReadOnly Property psofg() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psofg)
      End Get
   End Property
   Public ReadOnly Property psois() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psois)
      End Get
   End Property
   ''' <summary>
   ''' pson1 to pson3 and the psoo group further down are independent slots, each with its own index
   ''' field.
   ''' </summary>
   Public ReadOnly Property pson1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pson1)
      End Get
   End Property
   Public ReadOnly Property pson2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pson2)
      End Get
   End Property
   Public ReadOnly Property pson3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_pson3)
      End Get
   End Property
   Public ReadOnly Property psovn() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psovn)
      End Get
   End Property
   Public ReadOnly Property psotl() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psotl)
      End Get
   End Property
   Public ReadOnly Property psohs() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psohs)
      End Get
   End Property
   Public ReadOnly Property psost() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psost)
      End Get
   End Property
   Public ReadOnly Property psoo1() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psoo1)
      End Get
   End Property
   Public ReadOnly Property psoo2() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psoo2)
      End Get
   End Property
   Public ReadOnly Property psoo3() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psoo3)
      End Get
   End Property
   Public ReadOnly Property psoo4() As NormeLor.Slot
      Get
         ' A new field added after psoo5 needs a getter of this same shape plus a new index field
         ' on S10_addonkna1_allfields. The wrapper needs no other change, since nothing else here
         ' lists the fields.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psoo4)
      End Get
   End Property
   Public ReadOnly Property psoo5() As NormeLor.Slot
      Get
         ' When a field is removed, this property and its index field on S10_addonkna1_allfields
         ' have to go together. A property whose index field no longer exists will not compile. An
         ' index field left without a property stays unused without any warning.
         Return ic.SlotByIndex(S10_addonkna1_allfields.slotindex_psoo5)
      End Get
   End Property
End Class
'/Class addonkna1_allfields
