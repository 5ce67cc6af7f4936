Imports NormeLor
''' <summary>
''' Bindable-slot view of an S10_spesen object. Each property returns the slot itself, not its
''' value, so a caller can bind to it. Every index is read from S10_spesen by type name, so those
''' indexes must be resolved before any property here is read.
''' </summary>
Public Class S10_Slots_spesen
  ''' <summary>
  ''' Public and writable. Assigning another object here redirects every property below to that
  ''' object's slots, using the same indexes.
  ''' </summary>
  Public ic As NormeLor.SmaragdObject
  ''' <summary>
  ''' The object is stored as given. A Nothing argument is accepted here and only surfaces when a
  ''' property calls through ic.
  ''' </summary>
  Public Sub New(ByVal myic As NormeLor.SmaragdObject)
    ' No index or slot is looked up during construction, so building this view never touches
    ' S10_spesen's indexes. The first lookup happens on the first property read, which is when a
    ' missing object or a wrong index first shows up.
    ic = myic
  End Sub
  ''' <summary>
  ''' Nothing is cached. Each read asks ic for the slot again, so the result always follows whatever
  ''' ic refers to at that moment.
  ''' </summary>
  Public ReadOnly Property betrg() As NormeLor.Slot
    Get
      ' The index is a member of S10_spesen reached through the type name, so every instance of
      ' this view uses the same index for betrg, whatever object ic holds. ic is typed as
      ' SmaragdObject, so any such object is accepted, and nothing in this class checks that it is
      ' really an S10_spesen.
      Return ic.SlotByIndex(S10_spesen.slotindex_betrg)
    End Get
  End Property
  Public ReadOnly Property waers() As NormeLor.Slot
    Get
      ' Two reads of waers make two SlotByIndex calls. A caller that binds several controls to one
      ' slot can keep the returned Slot instead of reading the property again.
      Return ic.SlotByIndex(S10_spesen.slotindex_waers)
    End Get
  End Property
  Public ReadOnly Property wbetr() As NormeLor.Slot
    Get
      ' wbetr is its own index next to betrg. Nothing in this class derives one from the other, so
      ' any relation between the two slots is kept outside this view.
      Return ic.SlotByIndex(S10_spesen.slotindex_wbetr)
    End Get
  End Property
  Public ReadOnly Property betrg_check() As NormeLor.Slot
    Get
      ' Only the index name ties this slot to betrg. The getter reads it exactly like any other
      ' slot and performs no check of its own.
      Return ic.SlotByIndex(S10_spesen.slotindex_betrg_check)
    End Get
  End Property
  Public ReadOnly Property kmval() As NormeLor.Slot
    Get
      ' This unnumbered kmval uses a separate index from kmval_1 to kmval_6 and from
      ' kmval_calculated, so reading it never touches those slots.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval)
    End Get
  End Property
  ''' <summary>
  ''' First of nine numbered detail slots, matched by the detail_label_ and detail_fname_ series
  ''' further down. Each property must name the index with its own suffix. Swapping two suffixes
  ''' still compiles and silently binds the wrong field.
  ''' </summary>
  Public ReadOnly Property detail_1() As NormeLor.Slot
    Get
      ' For example, detail_1 reads slotindex_detail_1, and its companions are detail_label_1 and
      ' detail_fname_1 further down, each with its own index ending in 1.
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_1)
    End Get
  End Property
  Public ReadOnly Property detail_2() As NormeLor.Slot
    Get
      ' Each index named here must exist on S10_spesen for this class to compile, so removing or
      ' renaming one there breaks this file at build time rather than at run time.
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_2)
    End Get
  End Property
  Public ReadOnly Property detail_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_3)
    End Get
  End Property
  Public ReadOnly Property detail_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_4)
    End Get
  End Property
  Public ReadOnly Property detail_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_5)
    End Get
  End Property
  Public ReadOnly Property detail_6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_6)
    End Get
  End Property
  Public ReadOnly Property detail_7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_7)
    End Get
  End Property
  Public ReadOnly Property detail_8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_8)
    End Get
  End Property
  Public ReadOnly Property detail_9() As NormeLor.Slot
    Get
      ' detail_9 closes the series at nine. There is no loop or array behind these properties, so
      ' the count is fixed by how many getters are written here.
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_9)
    End Get
  End Property
  Public ReadOnly Property text() As NormeLor.Slot
    Get
      ' text is a single slot outside the numbered series and has no label or fname companion in
      ' this class.
      Return ic.SlotByIndex(S10_spesen.slotindex_text)
    End Get
  End Property
  ''' <summary>
  ''' Eight person blocks of five slots each (pernr, nachn, vorna, title, company), numbered 1 to 8.
  ''' A ninth block needs five new properties here and five new indexes on S10_spesen, because
  ''' nothing here loops over the blocks.
  ''' </summary>
  Public ReadOnly Property pernr1() As NormeLor.Slot
    Get
      ' Block n uses the five indexes ending in n. For example, block 4 ends with company4, which
      ' reads slotindex_company4.
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr1)
    End Get
  End Property
  Public ReadOnly Property nachn1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn1)
    End Get
  End Property
  Public ReadOnly Property vorna1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna1)
    End Get
  End Property
  Public ReadOnly Property title1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title1)
    End Get
  End Property
  Public ReadOnly Property company1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company1)
    End Get
  End Property
  Public ReadOnly Property pernr2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr2)
    End Get
  End Property
  Public ReadOnly Property nachn2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn2)
    End Get
  End Property
  Public ReadOnly Property vorna2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna2)
    End Get
  End Property
  Public ReadOnly Property title2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title2)
    End Get
  End Property
  Public ReadOnly Property company2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company2)
    End Get
  End Property
  Public ReadOnly Property pernr3() As NormeLor.Slot
    Get
      ' The blocks are listed in order 1 to 8, each starting with pernr, so a skipped or doubled
      ' suffix stands out when the five lines of a block are compared.
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr3)
    End Get
  End Property
  Public ReadOnly Property nachn3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn3)
    End Get
  End Property
  Public ReadOnly Property vorna3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna3)
    End Get
  End Property
  Public ReadOnly Property title3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title3)
    End Get
  End Property
  Public ReadOnly Property company3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company3)
    End Get
  End Property
  Public ReadOnly Property pernr4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr4)
    End Get
  End Property
  Public ReadOnly Property nachn4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn4)
    End Get
  End Property
  Public ReadOnly Property vorna4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna4)
    End Get
  End Property
  Public ReadOnly Property title4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title4)
    End Get
  End Property
  Public ReadOnly Property company4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company4)
    End Get
  End Property
  Public ReadOnly Property pernr5() As NormeLor.Slot
    Get
      ' Every block reads through the same ic field, so all eight blocks always come from one
      ' object. No block can point at a different object than the others.
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr5)
    End Get
  End Property
  Public ReadOnly Property nachn5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn5)
    End Get
  End Property
  Public ReadOnly Property vorna5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna5)
    End Get
  End Property
  Public ReadOnly Property title5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title5)
    End Get
  End Property
  Public ReadOnly Property company5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company5)
    End Get
  End Property
  Public ReadOnly Property pernr6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr6)
    End Get
  End Property
  Public ReadOnly Property nachn6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn6)
    End Get
  End Property
  Public ReadOnly Property vorna6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna6)
    End Get
  End Property
  Public ReadOnly Property title6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title6)
    End Get
  End Property
  Public ReadOnly Property company6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company6)
    End Get
  End Property
  Public ReadOnly Property pernr7() As NormeLor.Slot
    Get
      ' Adding or removing a block here does not change S10_spesen. Its indexes for that block
      ' stay and simply go unused by this view.
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr7)
    End Get
  End Property
  Public ReadOnly Property nachn7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn7)
    End Get
  End Property
  Public ReadOnly Property vorna7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna7)
    End Get
  End Property
  Public ReadOnly Property title7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title7)
    End Get
  End Property
  Public ReadOnly Property company7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_company7)
    End Get
  End Property
  Public ReadOnly Property pernr8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_pernr8)
    End Get
  End Property
  Public ReadOnly Property nachn8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_nachn8)
    End Get
  End Property
  Public ReadOnly Property vorna8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_vorna8)
    End Get
  End Property
  Public ReadOnly Property title8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_title8)
    End Get
  End Property
  Public ReadOnly Property company8() As NormeLor.Slot
    Get
      ' company8 ends the person blocks. Eight blocks of five give this class forty person slots
      ' in all.
      Return ic.SlotByIndex(S10_spesen.slotindex_company8)
    End Get
  End Property
  ''' <summary>
  ''' Six numbered kmval slots. Each has a kmval_from_ and a kmval_to_ slot with the same number
  ''' further down. These are independent slots, and nothing here relates kmval_n to its from and to
  ''' values.
  ''' </summary>
  Public ReadOnly Property kmval_1() As NormeLor.Slot
    Get
      ' Row 1 of this series reads slotindex_kmval_1. Its from and to values come from
      ' kmval_from_1 and kmval_to_1, each of which is a separate SlotByIndex call.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_1)
    End Get
  End Property
  Public ReadOnly Property kmval_2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_2)
    End Get
  End Property
  Public ReadOnly Property kmval_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_3)
    End Get
  End Property
  Public ReadOnly Property kmval_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_4)
    End Get
  End Property
  Public ReadOnly Property kmval_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_5)
    End Get
  End Property
  Public ReadOnly Property kmval_6() As NormeLor.Slot
    Get
      ' Six rows across kmval_n, kmval_from_n and kmval_to_n give eighteen slots in total.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_6)
    End Get
  End Property
  ''' <summary>
  ''' Numbered 1 to 6 like kmval_1 to kmval_6. When extending one of the three series, extend the
  ''' other two to the same length.
  ''' </summary>
  Public ReadOnly Property kmval_from_1() As NormeLor.Slot
    Get
      ' The slots are grouped by series here, not by row. Row 2's three slots are kmval_2,
      ' kmval_from_2 and kmval_to_2, found in three separate places in this class.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_1)
    End Get
  End Property
  Public ReadOnly Property kmval_from_2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_2)
    End Get
  End Property
  Public ReadOnly Property kmval_from_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_3)
    End Get
  End Property
  Public ReadOnly Property kmval_from_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_4)
    End Get
  End Property
  Public ReadOnly Property kmval_from_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_5)
    End Get
  End Property
  Public ReadOnly Property kmval_from_6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_from_6)
    End Get
  End Property
  Public ReadOnly Property kmval_to_1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_1)
    End Get
  End Property
  Public ReadOnly Property kmval_to_2() As NormeLor.Slot
    Get
      ' As with the other series, the suffix in the property name and the suffix in the index name
      ' are kept in step by hand only.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_2)
    End Get
  End Property
  Public ReadOnly Property kmval_to_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_3)
    End Get
  End Property
  Public ReadOnly Property kmval_to_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_4)
    End Get
  End Property
  Public ReadOnly Property kmval_to_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_5)
    End Get
  End Property
  Public ReadOnly Property kmval_to_6() As NormeLor.Slot
    Get
      ' This index must differ from the one used for kmval_from_6. If two properties named the
      ' same index, both would look up the same slot.
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_to_6)
    End Get
  End Property
  ''' <summary>
  ''' Label and fname series run 1 to 9 like detail_1 to detail_9. Keep all three series the same
  ''' length, or a detail field loses its label or fname slot.
  ''' </summary>
  Public ReadOnly Property detail_label_1() As NormeLor.Slot
    Get
      ' Like detail_fname_1 below, this slot pairs with detail_1 only through the shared suffix.
      ' No property links the three, so code that walks one detail row has to read each property
      ' by name.
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_1)
    End Get
  End Property
  Public ReadOnly Property detail_label_2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_2)
    End Get
  End Property
  Public ReadOnly Property detail_label_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_3)
    End Get
  End Property
  Public ReadOnly Property detail_label_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_4)
    End Get
  End Property
  Public ReadOnly Property detail_label_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_5)
    End Get
  End Property
  Public ReadOnly Property detail_label_6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_6)
    End Get
  End Property
  Public ReadOnly Property detail_label_7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_7)
    End Get
  End Property
  Public ReadOnly Property detail_label_8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_8)
    End Get
  End Property
  Public ReadOnly Property detail_label_9() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_label_9)
    End Get
  End Property
  Public ReadOnly Property detail_fname_1() As NormeLor.Slot
    Get
      ' Reading detail_fname_5 uses slotindex_detail_fname_5. Writing slotindex_detail_label_5
      ' here by mistake would still compile, because both are indexes on S10_spesen.
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_1)
    End Get
  End Property
  Public ReadOnly Property detail_fname_2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_2)
    End Get
  End Property
  Public ReadOnly Property detail_fname_3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_3)
    End Get
  End Property
  Public ReadOnly Property detail_fname_4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_4)
    End Get
  End Property
  Public ReadOnly Property detail_fname_5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_5)
    End Get
  End Property
  Public ReadOnly Property detail_fname_6() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_6)
    End Get
  End Property
  Public ReadOnly Property detail_fname_7() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_7)
    End Get
  End Property
  Public ReadOnly Property detail_fname_8() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_8)
    End Get
  End Property
  Public ReadOnly Property detail_fname_9() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_detail_fname_9)
    End Get
  End Property
  Public ReadOnly Property bldat() As NormeLor.Slot
    Get
      ' Reading bldat has no effect on weekday. This view does not derive one slot from the other,
      ' so each returns what the object holds.
      Return ic.SlotByIndex(S10_spesen.slotindex_bldat)
    End Get
  End Property
  Public ReadOnly Property weekday() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_weekday)
    End Get
  End Property
  Public ReadOnly Property betrg_link() As NormeLor.Slot
    Get
      ' This getter does nothing beyond the index lookup, which is the same as for the unsuffixed
      ' slots above.
      Return ic.SlotByIndex(S10_spesen.slotindex_betrg_link)
    End Get
  End Property
  Public ReadOnly Property kmval_link() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_link)
    End Get
  End Property
  ''' <summary>
  ''' This is a plain slot. Reading it here performs no calculation and only returns whatever the
  ''' object holds.
  ''' </summary>
  Public ReadOnly Property kmval_calculated() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_kmval_calculated)
    End Get
  End Property
  Public ReadOnly Property label_editor() As NormeLor.Slot
    Get
      ' The label_ slots are read exactly like the data slots. This class makes no distinction
      ' between labels and values.
      Return ic.SlotByIndex(S10_spesen.slotindex_label_editor)
    End Get
  End Property
  Public ReadOnly Property label_persons() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_label_persons)
    End Get
  End Property
  Public ReadOnly Property uploadhtml() As NormeLor.Slot
    Get
      ' uploadhtml is returned as a Slot like the rest. This class neither builds nor inspects its
      ' content.
      Return ic.SlotByIndex(S10_spesen.slotindex_uploadhtml)
    End Get
  End Property
  ''' <summary>
  ''' Five attachments, each a docid and a title sharing one number. A sixth attachment needs both
  ''' properties plus their two indexes on S10_spesen.
  ''' </summary>
  Public ReadOnly Property attachment_docid1() As NormeLor.Slot
    Get
      ' The docids come first as a group and the titles follow. For example, attachment 2 is
      ' attachment_docid2 with attachment_title2, and these two properties sit five properties
      ' apart.
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_docid1)
    End Get
  End Property
  Public ReadOnly Property attachment_docid2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_docid2)
    End Get
  End Property
  Public ReadOnly Property attachment_docid3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_docid3)
    End Get
  End Property
  Public ReadOnly Property attachment_docid4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_docid4)
    End Get
  End Property
  Public ReadOnly Property attachment_docid5() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_docid5)
    End Get
  End Property
  Public ReadOnly Property attachment_title1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_title1)
    End Get
  End Property
  Public ReadOnly Property attachment_title2() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_title2)
    End Get
  End Property
  Public ReadOnly Property attachment_title3() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_title3)
    End Get
  End Property
  Public ReadOnly Property attachment_title4() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_title4)
    End Get
  End Property
  Public ReadOnly Property attachment_title5() As NormeLor.Slot
    Get
      ' attachment_title5 ends the pairs, matching attachment_docid5. The two series run the same
      ' length, one to five.
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_title5)
    End Get
  End Property
  Public ReadOnly Property attachment_crepid() As NormeLor.Slot
    Get
      ' attachment_crepid is unnumbered, so it is one slot for the whole object rather than one
      ' per attachment.
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_crepid)
    End Get
  End Property
  Public ReadOnly Property attachment_image_link() As NormeLor.Slot
    Get
      ' This slot is also unnumbered and is not tied to any one of the five attachment numbers.
      Return ic.SlotByIndex(S10_spesen.slotindex_attachment_image_link)
    End Get
  End Property
  Public ReadOnly Property spesenzeile() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_spesenzeile)
    End Get
  End Property
  Public ReadOnly Property mysapdialog() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_mysapdialog)
    End Get
  End Property
  Public ReadOnly Property persons() As NormeLor.Slot
    Get
      ' persons, persons_sort and persons_found_text are separate from the eight numbered person
      ' blocks. This class does not fill pernr1 to pernr8 from persons, or the reverse.
      Return ic.SlotByIndex(S10_spesen.slotindex_persons)
    End Get
  End Property
  Public ReadOnly Property persons_sort() As NormeLor.Slot
    Get
      ' Reading persons_sort reorders nothing. It returns the slot in the same way as every other
      ' getter here.
      Return ic.SlotByIndex(S10_spesen.slotindex_persons_sort)
    End Get
  End Property
  Public ReadOnly Property persons_found_text() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_persons_found_text)
    End Get
  End Property
  ''' <summary>
  ''' These three are slots of the S10_spesen object. They are separate from the same-named ones on
  ''' S10_spesenbeleg, because they use S10_spesen's indexes.
  ''' </summary>
  Public ReadOnly Property rfc_input() As NormeLor.Slot
    Get
      ' The indexes come from S10_spesen even if ic holds some other object. Pointing ic at an
      ' S10_spesenbeleg object would therefore apply S10_spesen's indexes to it.
      Return ic.SlotByIndex(S10_spesen.slotindex_rfc_input)
    End Get
  End Property
  Public ReadOnly Property rfc_output() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesen.slotindex_rfc_output)
    End Get
  End Property
  Public ReadOnly Property rfcmessages() As NormeLor.Slot
    Get
      ' A new slot needs a getter here plus a matching slotindex_ member on S10_spesen, following
      ' this same one-line pattern.
      Return ic.SlotByIndex(S10_spesen.slotindex_rfcmessages)
    End Get
  End Property
End Class
