' Exposes the slots of one NormeLor.SmaragdObject as named properties, so callers can write
' offer.kunnr instead of passing a slot index by hand. The constructor stores the object in ic.
' Every getter then passes a shared slotindex_ member of S10_customeroffer to ic.SlotByIndex at
' the moment it is read. Nothing is cached, so each read is a fresh lookup, and the wrapped
' object's slot layout must match those index members. The only call order needed is constructing
' with a non-null object before any property is read.
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web
Imports NormeLor

''' <summary>
''' Named view over one NormeLor.obj that keeps no state of its own beyond ic. Several instances built
''' on the same obj all look up their slots on that one object.
''' </summary>
Public Class S10_Slots_customeroffer
    ''' <summary>
    ''' Keeps the object it is given by reference and makes no check for Nothing. Passing Nothing
    ''' therefore does not fail here; it fails at the first property read instead, when
    ''' ic.SlotByIndex is called on a null reference.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    ''' <summary>
    ''' This field is public and writable, so any caller can point the view at a different object
    ''' after construction. Because every getter reads ic afresh, later reads go to the new object.
    ''' Slot references that callers already hold still refer to whatever the old object returned.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' There is no setter, so this class gives no way to replace a slot. What it returns is exactly
    ''' what ic.SlotByIndex gives for that index, with no wrapping, conversion or default applied
    ''' here.
    ''' </summary>
    Public ReadOnly Property vbeln As NormeLor.Slot
        Get
            ' The lookup runs again on each access. Code that reads the same property many times
            ' can keep the returned Slot in a local variable, as long as ic is not reassigned in
            ' between.
            Return ic.SlotByIndex(S10_customeroffer.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property vkorg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property auarttext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_auarttext)
        End Get
    End Property
    ''' <summary>
    ''' bnddt and bnddtymd are looked up under two different index members, and nothing in this
    ''' class ties their values together. The same holds for the other pairs of a name and its ymd
    ''' form, such as bstdk, ketdat, prsdt and gwldt. Code that changes one slot of a pair must
    ''' handle the other itself.
    ''' </summary>
    Public ReadOnly Property bnddt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bnddt)
        End Get
    End Property
    Public ReadOnly Property bnddtymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bnddtymd)
        End Get
    End Property
    Public ReadOnly Property wkunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_wkunnr)
        End Get
    End Property
    Public ReadOnly Property wkunnrtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_wkunnrtext)
        End Get
    End Property
    Public ReadOnly Property bstkd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bstkd)
        End Get
    End Property
    Public ReadOnly Property bsark As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bsark)
        End Get
    End Property
    ''' <summary>
    ''' Each dropdown_ property uses its own index member, separate from the plain property of the
    ''' same stem, such as bsark here. The class keeps no link between the two, so filling one
    ''' leaves the other as the wrapped object holds it.
    ''' </summary>
    Public ReadOnly Property dropdown_bsark As NormeLor.Slot
        Get
            ' To add a slot, copy one of these getters and point it at a matching slotindex_
            ' member. A wrong index returns whatever slot sits at that position, and no check is
            ' made here to catch the mix-up.
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_bsark)
        End Get
    End Property
    Public ReadOnly Property inco1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_inco1)
        End Get
    End Property
    Public ReadOnly Property dropdown_inco1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_inco1)
        End Get
    End Property
    Public ReadOnly Property inco2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_inco2)
        End Get
    End Property
    Public ReadOnly Property zterm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_zterm)
        End Get
    End Property
    Public ReadOnly Property dropdown_zterm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_zterm)
        End Get
    End Property
    Public ReadOnly Property bstdk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bstdk)
        End Get
    End Property
    Public ReadOnly Property bstdkymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_bstdkymd)
        End Get
    End Property
    Public ReadOnly Property ihrez As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_ihrez)
        End Get
    End Property
    Public ReadOnly Property ketdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_ketdat)
        End Get
    End Property
    Public ReadOnly Property ketdatymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_ketdatymd)
        End Get
    End Property
    Public ReadOnly Property prsdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_prsdt)
        End Get
    End Property
    Public ReadOnly Property prsdtymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_prsdtymd)
        End Get
    End Property
    Public ReadOnly Property autlf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_autlf)
        End Get
    End Property
    Public ReadOnly Property vsbed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_vsbed)
        End Get
    End Property
    Public ReadOnly Property dropdown_vsbed As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_vsbed)
        End Get
    End Property
    Public ReadOnly Property vsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_vsart)
        End Get
    End Property
    Public ReadOnly Property dropdown_vsart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_vsart)
        End Get
    End Property
    Public ReadOnly Property contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_contn)
        End Get
    End Property
    Public ReadOnly Property dropdown_contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_contn)
        End Get
    End Property
    Public ReadOnly Property augru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_augru)
        End Get
    End Property
    Public ReadOnly Property dropdown_augru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_augru)
        End Get
    End Property
    Public ReadOnly Property abgru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_abgru)
        End Get
    End Property
    Public ReadOnly Property dropdown_abgru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_abgru)
        End Get
    End Property
    Public ReadOnly Property dwerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dwerk)
        End Get
    End Property
    Public ReadOnly Property dropdown_dwerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_dwerk)
        End Get
    End Property
    Public ReadOnly Property delco As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_delco)
        End Get
    End Property
    Public ReadOnly Property dropdown_delco As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dropdown_delco)
        End Get
    End Property
    Public ReadOnly Property gwldt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_gwldt)
        End Get
    End Property
    Public ReadOnly Property gwldtymd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_gwldtymd)
        End Get
    End Property
    ''' <summary>
    ''' auart and auarttext are separate lookups, and the class does not derive the text slot from
    ''' the plain one.
    ''' </summary>
    Public ReadOnly Property auart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_auart)
        End Get
    End Property
    ''' <summary>
    ''' poscount is returned as a stored Slot like every other property. It is not counted from the
    ''' positions slot further down, so the two agree only if other code keeps them in step.
    ''' </summary>
    Public ReadOnly Property poscount As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_poscount)
        End Get
    End Property
    Public ReadOnly Property netwr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_netwr)
        End Get
    End Property
    Public ReadOnly Property waerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_waerk)
        End Get
    End Property
    Public ReadOnly Property material_searchtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_material_searchtext)
        End Get
    End Property
    Public ReadOnly Property material_searchtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_material_searchtype)
        End Get
    End Property
    Public ReadOnly Property material_searchcomment As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_material_searchcomment)
        End Get
    End Property
    ''' <summary>
    ''' materialsearch_updatelevel, like the material_search properties above it, is only looked up
    ''' here. This class never reads, compares or raises it.
    ''' </summary>
    Public ReadOnly Property materialsearch_updatelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_materialsearch_updatelevel)
        End Get
    End Property
    ''' <summary>
    ''' today is a stored slot, not the current date. Reading it returns whatever the wrapped object
    ''' holds, not a value computed at read time.
    ''' </summary>
    Public ReadOnly Property today As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_today)
        End Get
    End Property
    Public ReadOnly Property addon As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_addon)
        End Get
    End Property
    Public ReadOnly Property calling_screen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_calling_screen)
        End Get
    End Property
    ''' <summary>
    ''' positions is handed back as a Slot like the scalar properties. Any iteration over its
    ''' contents is up to the caller, because this class only locates the slot.
    ''' </summary>
    Public ReadOnly Property positions As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_positions)
        End Get
    End Property
    Public ReadOnly Property materialsearch As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_materialsearch)
        End Get
    End Property
    ''' <summary>
    ''' contacts_input and contacts_output are fetched under separate indexes, and nothing here
    ''' copies data from one to the other. The same is true of dwerk_input and dwerk_output and of
    ''' rfc_input and rfc_output.
    ''' </summary>
    Public ReadOnly Property contacts_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_contacts_input)
        End Get
    End Property
    Public ReadOnly Property contacts_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_contacts_output)
        End Get
    End Property
    ''' <summary>
    ''' ddl is looked up the same way and is not linked to any of the dropdown_ properties above.
    ''' </summary>
    Public ReadOnly Property ddl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_ddl)
        End Get
    End Property
    Public ReadOnly Property dwerk_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dwerk_input)
        End Get
    End Property
    Public ReadOnly Property dwerk_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_dwerk_output)
        End Get
    End Property
    ''' <summary>
    ''' The all_ properties use the same single lookup. Nothing here loads, filters or sorts them,
    ''' so their contents depend entirely on what the wrapped object holds when they are read.
    ''' </summary>
    Public ReadOnly Property all_tvagt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_all_tvagt)
        End Get
    End Property
    Public ReadOnly Property all_t173t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_all_t173t)
        End Get
    End Property
    Public ReadOnly Property all_t176t As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_all_t176t)
        End Get
    End Property
    Public ReadOnly Property all_tinct As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_all_tinct)
        End Get
    End Property
    Public ReadOnly Property all_tvzbt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_all_tvzbt)
        End Get
    End Property
    ''' <summary>
    ''' texts is returned as-is, and no language or key selection happens in this class.
    ''' </summary>
    Public ReadOnly Property texts As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_texts)
        End Get
    End Property
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_rfc_output)
        End Get
    End Property
    ''' <summary>
    ''' compmsg and rfcmessages are distinct slots, and this class neither merges them nor clears
    ''' them between reads.
    ''' </summary>
    Public ReadOnly Property compmsg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_compmsg)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_rfcmessages)
        End Get
    End Property
    ''' <summary>
    ''' As in every getter, an exception raised inside SlotByIndex for this index is not caught here
    ''' and passes straight to the caller.
    ''' </summary>
    Public ReadOnly Property mysapdialog As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_customeroffer.slotindex_mysapdialog)
        End Get
    End Property
End Class
