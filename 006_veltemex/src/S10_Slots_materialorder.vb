' Exposes named properties that each return a Slot of one wrapped SmaragdObject, found by the
' index value held in a matching shared slotindex field of S10_materialorder. The constructor only
' stores the object. Every getter then calls SlotByIndex on it with that field's current value, so
' nothing is cached here and each read uses whatever index S10_materialorder holds at that moment.
' The getters are only as right as those index fields, so the fields must hold positions for this
' object's layout before any getter is called. The Imports lets Slot appear without its NormeLor
' prefix.
Imports NormeLor

''' <summary>
''' Holds nothing but the ic reference, so two wrappers built on the same object look up slots on
''' that same object.
''' </summary>
Public Class S10_Slots_materialorder
    ''' <summary>
    ''' Public and not ReadOnly: any code can point an existing wrapper at another object, and every
    ''' later getter then reads slots from that one.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Only stores the object; no index is looked up and nothing is checked until a property is
    ''' read.
    ''' </summary>
    Sub New(myic As NormeLor.SmaragdObject)
        Me.ic = myic
    End Sub
    ''' <summary>
    ''' The matnr group has exactly six getters, suffixes 1 through 6, as do arktx, menge, meins,
    ''' bstkd, netwr, etdat, rsdat, the rsdat ymd variants and lgortdest. A seventh entry in any
    ''' group needs both a new getter here and a new index field in S10_materialorder.
    ''' </summary>
    Public ReadOnly Property matnr1 As Slot
        Get
            ' Example: if S10_materialorder.slotindex_matnr1 held 4, this returns the slot at
            ' position 4 of ic. If that field later changed to 7, the same wrapper would return
            ' position 7, since the index is read on every call.
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr1)
        End Get
    End Property
    Public ReadOnly Property matnr2 As Slot
        Get
            ' Each getter in a group names its own index field, so a getter copied for a new entry
            ' returns its neighbour's slot until the suffix in the field name is changed too.
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr2)
        End Get
    End Property
    Public ReadOnly Property matnr3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr3)
        End Get
    End Property
    Public ReadOnly Property matnr4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr4)
        End Get
    End Property
    Public ReadOnly Property matnr5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr5)
        End Get
    End Property
    Public ReadOnly Property matnr6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_matnr6)
        End Get
    End Property
    ''' <summary>
    ''' The arktx getters use the same per-call lookup. Their six slots differ from the matnr slots
    ''' only as far as their index fields hold different values.
    ''' </summary>
    Public ReadOnly Property arktx1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx1)
        End Get
    End Property
    Public ReadOnly Property arktx2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx2)
        End Get
    End Property
    Public ReadOnly Property arktx3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx3)
        End Get
    End Property
    Public ReadOnly Property arktx4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx4)
        End Get
    End Property
    Public ReadOnly Property arktx5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx5)
        End Get
    End Property
    Public ReadOnly Property arktx6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_arktx6)
        End Get
    End Property
    ''' <summary>
    ''' menge1 to menge6 return Slot like every other getter here. This class applies no type, so
    ''' the kind of content the slot holds is left to the caller.
    ''' </summary>
    Public ReadOnly Property menge1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge1)
        End Get
    End Property
    Public ReadOnly Property menge2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge2)
        End Get
    End Property
    Public ReadOnly Property menge3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge3)
        End Get
    End Property
    Public ReadOnly Property menge4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge4)
        End Get
    End Property
    Public ReadOnly Property menge5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge5)
        End Get
    End Property
    Public ReadOnly Property menge6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_menge6)
        End Get
    End Property
    ''' <summary>
    ''' Each meins entry is a single slot, while dropdown_meins and all_meins further down are
    ''' separate slots with their own indexes; nothing in this class keeps them in step.
    ''' </summary>
    Public ReadOnly Property meins1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins1)
        End Get
    End Property
    Public ReadOnly Property meins2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins2)
        End Get
    End Property
    Public ReadOnly Property meins3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins3)
        End Get
    End Property
    Public ReadOnly Property meins4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins4)
        End Get
    End Property
    Public ReadOnly Property meins5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins5)
        End Get
    End Property
    Public ReadOnly Property meins6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_meins6)
        End Get
    End Property
    ''' <summary>
    ''' The bstkd getters follow the same pattern, and reading one does nothing here beyond the
    ''' SlotByIndex call.
    ''' </summary>
    Public ReadOnly Property bstkd1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd1)
        End Get
    End Property
    Public ReadOnly Property bstkd2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd2)
        End Get
    End Property
    Public ReadOnly Property bstkd3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd3)
        End Get
    End Property
    Public ReadOnly Property bstkd4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd4)
        End Get
    End Property
    Public ReadOnly Property bstkd5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd5)
        End Get
    End Property
    Public ReadOnly Property bstkd6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_bstkd6)
        End Get
    End Property
    ''' <summary>
    ''' netwr1 to netwr6 sit beside the single waerk slot below. This class does not link them, so
    ''' any pairing happens where the slots are used.
    ''' </summary>
    Public ReadOnly Property netwr1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr1)
        End Get
    End Property
    Public ReadOnly Property netwr2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr2)
        End Get
    End Property
    Public ReadOnly Property netwr3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr3)
        End Get
    End Property
    Public ReadOnly Property netwr4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr4)
        End Get
    End Property
    Public ReadOnly Property netwr5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr5)
        End Get
    End Property
    Public ReadOnly Property netwr6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_netwr6)
        End Get
    End Property
    ''' <summary>
    ''' The etdat group has six getters, each resolved per call through its own S10_materialorder
    ''' field.
    ''' </summary>
    Public ReadOnly Property etdat1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat1)
        End Get
    End Property
    Public ReadOnly Property etdat2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat2)
        End Get
    End Property
    Public ReadOnly Property etdat3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat3)
        End Get
    End Property
    Public ReadOnly Property etdat4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat4)
        End Get
    End Property
    Public ReadOnly Property etdat5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat5)
        End Get
    End Property
    Public ReadOnly Property etdat6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_etdat6)
        End Get
    End Property
    ''' <summary>
    ''' rsdat1 to rsdat6 and rsdat1ymd to rsdat6ymd use twelve separate index fields, and this class
    ''' does nothing to keep an rsdat slot and its ymd counterpart in step.
    ''' </summary>
    Public ReadOnly Property rsdat1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat1)
        End Get
    End Property
    Public ReadOnly Property rsdat2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat2)
        End Get
    End Property
    Public ReadOnly Property rsdat3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat3)
        End Get
    End Property
    Public ReadOnly Property rsdat4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat4)
        End Get
    End Property
    Public ReadOnly Property rsdat5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat5)
        End Get
    End Property
    Public ReadOnly Property rsdat6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat6)
        End Get
    End Property
    ''' <summary>
    ''' There is one ymd variant per rsdat entry, each resolved through its own slotindex_rsdatNymd
    ''' field.
    ''' </summary>
    Public ReadOnly Property rsdat1ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat1ymd)
        End Get
    End Property
    Public ReadOnly Property rsdat2ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat2ymd)
        End Get
    End Property
    Public ReadOnly Property rsdat3ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat3ymd)
        End Get
    End Property
    Public ReadOnly Property rsdat4ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat4ymd)
        End Get
    End Property
    Public ReadOnly Property rsdat5ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat5ymd)
        End Get
    End Property
    Public ReadOnly Property rsdat6ymd As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rsdat6ymd)
        End Get
    End Property
    ''' <summary>
    ''' lgortdest1 to lgortdest6 form the last numbered group; dropdown_lgortdest and all_lgortdest
    ''' at the end of the class are independent slots.
    ''' </summary>
    Public ReadOnly Property lgortdest1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest1)
        End Get
    End Property
    Public ReadOnly Property lgortdest2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest2)
        End Get
    End Property
    Public ReadOnly Property lgortdest3 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest3)
        End Get
    End Property
    Public ReadOnly Property lgortdest4 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest4)
        End Get
    End Property
    Public ReadOnly Property lgortdest5 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest5)
        End Get
    End Property
    Public ReadOnly Property lgortdest6 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortdest6)
        End Get
    End Property
    ''' <summary>
    ''' From here on each name is a single slot with no numbered siblings.
    ''' </summary>
    Public ReadOnly Property waerk As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_waerk)
        End Get
    End Property
    Public ReadOnly Property statusmessage As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_statusmessage)
        End Get
    End Property
    Public ReadOnly Property dialogpart As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_dialogpart)
        End Get
    End Property
    ''' <summary>
    ''' kunnr and kunnr_out, like kunn2 and kunn2_out, resolve through different index fields, so
    ''' they reach different slots whenever those fields differ.
    ''' </summary>
    Public ReadOnly Property kunnr As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property kunn2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_kunn2)
        End Get
    End Property
    Public ReadOnly Property name1 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property kunnr_out As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_kunnr_out)
        End Get
    End Property
    Public ReadOnly Property kunn2_out As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_kunn2_out)
        End Get
    End Property
    Public ReadOnly Property kvs As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_kvs)
        End Get
    End Property
    ''' <summary>
    ''' vkorg, vtweg and spart are three independent lookups. Declaration order has no effect, since
    ''' each getter uses only its own index field.
    ''' </summary>
    Public ReadOnly Property vkorg As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property spart As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_spart)
        End Get
    End Property
    ''' <summary>
    ''' lgortcar and lgortcartext are separate slots, and this class does not fill one from the
    ''' other.
    ''' </summary>
    Public ReadOnly Property lgortcar As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortcar)
        End Get
    End Property
    Public ReadOnly Property lgortcartext As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_lgortcartext)
        End Get
    End Property
    ''' <summary>
    ''' The four material_search getters and materialsearch_updatelevel each return their own slot.
    ''' Reading them in any order gives the same results, since no getter here changes state.
    ''' </summary>
    Public ReadOnly Property material_searchtext As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_material_searchtext)
        End Get
    End Property
    Public ReadOnly Property material_searchtype As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_material_searchtype)
        End Get
    End Property
    Public ReadOnly Property material_searchset As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_material_searchset)
        End Get
    End Property
    Public ReadOnly Property material_searchcomment As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_material_searchcomment)
        End Get
    End Property
    Public ReadOnly Property materialsearch_updatelevel As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_materialsearch_updatelevel)
        End Get
    End Property
    Public ReadOnly Property allmard As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_allmard)
        End Get
    End Property
    Public ReadOnly Property allmsku As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_allmsku)
        End Get
    End Property
    ''' <summary>
    ''' materialsearch and materialsearch2 have distinct index fields of their own, apart from the
    ''' material_search group above.
    ''' </summary>
    Public ReadOnly Property materialsearch As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_materialsearch)
        End Get
    End Property
    Public ReadOnly Property materialsearch2 As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_materialsearch2)
        End Get
    End Property
    ''' <summary>
    ''' rfc_input, rfc_output and rfcmessages are exposed only as slots; this class makes no call
    ''' with them.
    ''' </summary>
    Public ReadOnly Property rfc_input As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rfc_output)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property mysapdialog As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_mysapdialog)
        End Get
    End Property
    ''' <summary>
    ''' changelevel, like materialsearch_updatelevel, is returned as a plain Slot, and any counting
    ''' or comparison with it lives outside this class.
    ''' </summary>
    Public ReadOnly Property changelevel As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_changelevel)
        End Get
    End Property
    Public ReadOnly Property dropdown_meins As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_dropdown_meins)
        End Get
    End Property
    Public ReadOnly Property all_meins As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_all_meins)
        End Get
    End Property
    Public ReadOnly Property dropdown_lgortdest As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_dropdown_lgortdest)
        End Get
    End Property
    ''' <summary>
    ''' This is the last getter. A slot added to S10_materialorder can be reached through this
    ''' wrapper only once a matching getter is added here.
    ''' </summary>
    Public ReadOnly Property all_lgortdest As Slot
        Get
            Return Me.ic.SlotByIndex(S10_materialorder.slotindex_all_lgortdest)
        End Get
    End Property
End Class
