''' <summary>
''' Slot-level view over one NormeLor.obj for the rs02 fields. Each property looks up its slot with an
''' index held in S10_rs02's shared slotindex fields. Those indices must already hold the real
''' positions before any property here is read. This class never sets them itself.
''' </summary>
Public Class S10_Slots_rs02
    ''' <summary>
    ''' Public and writable, so any caller can swap the object; every getter reads ic at the moment
    ''' of access, so after a swap the same wrapper resolves slots on the new object while still
    ''' using the shared indices from S10_rs02.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject

    ''' <summary>
    ''' Stores the reference without checking it; if myic is Nothing, construction still succeeds,
    ''' and the first property read throws a NullReferenceException when it calls SlotByIndex.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the Slot object that SlotByIndex yields rather than a converted value, so no String
    ''' or Date accessor is involved here, unlike the typed properties of S10_rs03 further down.
    ''' </summary>
    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aufnr)
        End Get
    End Property
    Public ReadOnly Property vornr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_vornr)
        End Get
    End Property
    Public ReadOnly Property aufpl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aufpl)
        End Get
    End Property
    Public ReadOnly Property aplzl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aplzl)
        End Get
    End Property
    Public ReadOnly Property arbid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_arbid)
        End Get
    End Property
    Public ReadOnly Property fsavd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_fsavd)
        End Get
    End Property
    Public ReadOnly Property fsavz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_fsavz)
        End Get
    End Property
    ''' <summary>
    ''' Nothing is cached between reads: each getter calls SlotByIndex again, so if
    ''' S10_rs02.slotindex_ssedd changes between two reads, the second read returns the slot at the
    ''' new position.
    ''' </summary>
    Public ReadOnly Property ssedd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ssedd)
        End Get
    End Property
    Public ReadOnly Property ssedz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ssedz)
        End Get
    End Property
    Public ReadOnly Property ntanf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ntanf)
        End Get
    End Property
    Public ReadOnly Property ntanz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ntanz)
        End Get
    End Property
    Public ReadOnly Property ntend As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ntend)
        End Get
    End Property
    Public ReadOnly Property ntenz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ntenz)
        End Get
    End Property
    Public ReadOnly Property isdd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_isdd)
        End Get
    End Property
    Public ReadOnly Property isdz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_isdz)
        End Get
    End Property
    Public ReadOnly Property iedd As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_iedd)
        End Get
    End Property
    Public ReadOnly Property iedz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_iedz)
        End Get
    End Property
    ''' <summary>
    ''' larnt and larntt read two separate index fields, so they address different slots only if
    ''' those two fields were filled with different positions; two equal indices would make both
    ''' properties return the same slot.
    ''' </summary>
    Public ReadOnly Property larnt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_larnt)
        End Get
    End Property
    Public ReadOnly Property larntt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_larntt)
        End Get
    End Property
    Public ReadOnly Property auart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_auart)
        End Get
    End Property
    Public ReadOnly Property auartt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_auartt)
        End Get
    End Property
    Public ReadOnly Property equnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_equnr)
        End Get
    End Property
    Public ReadOnly Property eqktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_eqktx)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property pstlz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_pstlz)
        End Get
    End Property
    Public ReadOnly Property stras As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_stras)
        End Get
    End Property
    Public ReadOnly Property ort01 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ort01)
        End Get
    End Property
    Public ReadOnly Property telf1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_telf1)
        End Get
    End Property
    Public ReadOnly Property kunn2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_kunn2)
        End Get
    End Property
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property name2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_name2)
        End Get
    End Property
    Public ReadOnly Property ltxa1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ltxa1)
        End Get
    End Property
    Public ReadOnly Property rueck As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rueck)
        End Get
    End Property
    Public ReadOnly Property rmzhl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rmzhl)
        End Get
    End Property
    ''' <summary>
    ''' statlist and statlist_html each have their own index field, so filling one index gives no
    ''' value to the other; every property in this class depends on its own field having been set.
    ''' </summary>
    Public ReadOnly Property statlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_statlist)
        End Get
    End Property
    Public ReadOnly Property parnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_parnr)
        End Get
    End Property
    Public ReadOnly Property apname1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_apname1)
        End Get
    End Property
    Public ReadOnly Property apnamev As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_apnamev)
        End Get
    End Property
    Public ReadOnly Property aptelnr1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aptelnr1)
        End Get
    End Property
    Public ReadOnly Property aptelnrm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aptelnrm)
        End Get
    End Property
    Public ReadOnly Property sernr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_sernr)
        End Get
    End Property
    Public ReadOnly Property gwldt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_gwldt)
        End Get
    End Property
    Public ReadOnly Property gwlen As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_gwlen)
        End Get
    End Property
    Public ReadOnly Property inbdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_inbdt)
        End Get
    End Property
    Public ReadOnly Property tplnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_tplnr)
        End Get
    End Property
    Public ReadOnly Property pltxt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_pltxt)
        End Get
    End Property
    Public ReadOnly Property ktext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_ktext)
        End Get
    End Property
    Public ReadOnly Property longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_longtext)
        End Get
    End Property
    Public ReadOnly Property longtextv As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_longtextv)
        End Get
    End Property
    Public ReadOnly Property objnrk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_objnrk)
        End Get
    End Property
    Public ReadOnly Property objnrv As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_objnrv)
        End Get
    End Property
    Public ReadOnly Property erdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_erdat)
        End Get
    End Property
    Public ReadOnly Property aedat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aedat)
        End Get
    End Property
    ''' <summary>
    ''' All of these getters follow the same single-line pattern, so the order of the properties in
    ''' this class has no effect; what matters is only which S10_rs02 index field each one names.
    ''' </summary>
    Public ReadOnly Property newappstat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_newappstat)
        End Get
    End Property
    Public ReadOnly Property sysstatlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_sysstatlist)
        End Get
    End Property
    Public ReadOnly Property appstatlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_appstatlist)
        End Get
    End Property
    Public ReadOnly Property sysstattxtlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_sysstattxtlist)
        End Get
    End Property
    Public ReadOnly Property appstattxtlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_appstattxtlist)
        End Get
    End Property
    Public ReadOnly Property color1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_color1)
        End Get
    End Property
    Public ReadOnly Property color2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_color2)
        End Get
    End Property
    Public ReadOnly Property hatchcolor As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_hatchcolor)
        End Get
    End Property
    Public ReadOnly Property isreadonly As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_isreadonly)
        End Get
    End Property
    Public ReadOnly Property suppress As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_suppress)
        End Get
    End Property
    Public ReadOnly Property suppress_in_list As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_suppress_in_list)
        End Get
    End Property
    Public ReadOnly Property eventtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_eventtype)
        End Get
    End Property
    Public ReadOnly Property date1out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_date1out)
        End Get
    End Property
    Public ReadOnly Property time1out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_time1out)
        End Get
    End Property
    Public ReadOnly Property date2out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_date2out)
        End Get
    End Property
    Public ReadOnly Property time2out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_time2out)
        End Get
    End Property
    ''' <summary>
    ''' kunnr_out reads slotindex_kunnr_out, a field apart from slotindex_kunnr, so a mix-up between
    ''' the two names here would silently hand back the wrong slot with no compile error.
    ''' </summary>
    Public ReadOnly Property kunnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_kunnr_out)
        End Get
    End Property
    Public ReadOnly Property kunn2_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_kunn2_out)
        End Get
    End Property
    Public ReadOnly Property aufnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_aufnr_out)
        End Get
    End Property
    Public ReadOnly Property equnr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_equnr_out)
        End Get
    End Property
    Public ReadOnly Property sernr_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_sernr_out)
        End Get
    End Property
    Public ReadOnly Property eqktx_pdf_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_eqktx_pdf_out)
        End Get
    End Property
    Public ReadOnly Property components_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_components_html)
        End Get
    End Property
    Public ReadOnly Property statlist_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_statlist_html)
        End Get
    End Property
    Public ReadOnly Property userstatcategory As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_userstatcategory)
        End Get
    End Property
    Public ReadOnly Property components As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_components)
        End Get
    End Property
    Public ReadOnly Property display_button_accept As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_accept)
        End Get
    End Property
    Public ReadOnly Property display_button_confirm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_confirm)
        End Get
    End Property
    Public ReadOnly Property display_button_complete As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_complete)
        End Get
    End Property
    Public ReadOnly Property display_button_sparepart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_sparepart)
        End Get
    End Property
    Public ReadOnly Property display_button_newkunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_newkunnr)
        End Get
    End Property
    Public ReadOnly Property display_button_newequnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_newequnr)
        End Get
    End Property
    Public ReadOnly Property display_button_newsernr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_display_button_newsernr)
        End Get
    End Property
    Public ReadOnly Property customeraddress As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_customeraddress)
        End Get
    End Property
    Public ReadOnly Property status_icon As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_status_icon)
        End Get
    End Property
    Public ReadOnly Property new_confirmation As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_new_confirmation)
        End Get
    End Property
    Public ReadOnly Property new_additionalservices As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_new_additionalservices)
        End Get
    End Property
    ''' <summary>
    ''' confirmations and allconfirmations use different index fields, so each is looked up on its
    ''' own and neither is derived from the other in this class.
    ''' </summary>
    Public ReadOnly Property confirmations As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_confirmations)
        End Get
    End Property
    Public ReadOnly Property allconfirmations As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_allconfirmations)
        End Get
    End Property
    Public ReadOnly Property confirmation_report_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_confirmation_report_html)
        End Get
    End Property
    Public ReadOnly Property new_movement As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_new_movement)
        End Get
    End Property
    Public ReadOnly Property new_equipmentmeasurings As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_new_equipmentmeasurings)
        End Get
    End Property
    Public ReadOnly Property contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_contn)
        End Get
    End Property
    Public ReadOnly Property contn_pdf_out As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_contn_pdf_out)
        End Get
    End Property
    Public ReadOnly Property dropdown_contn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_dropdown_contn)
        End Get
    End Property
    Public ReadOnly Property contacts_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_contacts_input)
        End Get
    End Property
    Public ReadOnly Property contacts_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_contacts_output)
        End Get
    End Property
    Public ReadOnly Property serviceorder_pdf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_serviceorder_pdf)
        End Get
    End Property
    Public ReadOnly Property tbmot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_tbmot)
        End Get
    End Property
    Public ReadOnly Property bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_bemot)
        End Get
    End Property
    Public ReadOnly Property dropdown_bemot As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_dropdown_bemot)
        End Get
    End Property
    Public ReadOnly Property dropdown_meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_dropdown_meins)
        End Get
    End Property
    Public ReadOnly Property all_meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_all_meins)
        End Get
    End Property
    Public ReadOnly Property learr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_learr)
        End Get
    End Property
    Public ReadOnly Property dropdown_learr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_dropdown_learr)
        End Get
    End Property
    Public ReadOnly Property longtextoperation As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_longtextoperation)
        End Get
    End Property
    Public ReadOnly Property dropdown_lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_dropdown_lgort)
        End Get
    End Property
    Public ReadOnly Property user_fullname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_user_fullname)
        End Get
    End Property
    Public ReadOnly Property pdf_language As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_pdf_language)
        End Get
    End Property
    Public ReadOnly Property signature As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_signature)
        End Get
    End Property
    Public ReadOnly Property signature_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_signature_html)
        End Get
    End Property
    Public ReadOnly Property signature_person As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_signature_person)
        End Get
    End Property
    Public ReadOnly Property html_longtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_html_longtext)
        End Get
    End Property
    Public ReadOnly Property longtextoperation_pdf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_longtextoperation_pdf)
        End Get
    End Property
    Public ReadOnly Property date_text As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_date_text)
        End Get
    End Property
    ''' <summary>
    ''' The three changelevel properties each read their own shared index, so initializing S10_rs02
    ''' has to fill all three before any of them is read.
    ''' </summary>
    Public ReadOnly Property confirmation_changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_confirmation_changelevel)
        End Get
    End Property
    Public ReadOnly Property changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_changelevel)
        End Get
    End Property
    Public ReadOnly Property rapport_changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rapport_changelevel)
        End Get
    End Property
    Public ReadOnly Property attachments As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_attachments)
        End Get
    End Property
    Public ReadOnly Property material_searchtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_material_searchtext)
        End Get
    End Property
    Public ReadOnly Property material_searchtype As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_material_searchtype)
        End Get
    End Property
    Public ReadOnly Property material_searchset As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_material_searchset)
        End Get
    End Property
    Public ReadOnly Property material_searchcomment As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_material_searchcomment)
        End Get
    End Property
    Public ReadOnly Property materialsearch_updatelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_materialsearch_updatelevel)
        End Get
    End Property
    Public ReadOnly Property allmard As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_allmard)
        End Get
    End Property
    Public ReadOnly Property allmsku As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_allmsku)
        End Get
    End Property
    Public ReadOnly Property materialsearch2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_materialsearch2)
        End Get
    End Property
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rfc_output)
        End Get
    End Property
    ''' <summary>
    ''' A new property added here needs a matching Friend Shared slotindex field in S10_rs02 that is
    ''' filled before use; until it is filled, the getter uses that field's Integer default 0.
    ''' </summary>
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs02.slotindex_rfcmessages)
        End Get
    End Property

End Class

'S10_rs03 öffnen des Auftrags
Public Class S10_rs03
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets S10classname to "rs03" and does nothing else; this body does not call
    ''' Initialize_slotindex, so the shared indices keep whatever they last held (0 if never set)
    ''' until some instance calls it.
    ''' </summary>
    Public Sub New()
        S10classname = "rs03"
    End Sub
    ''' <summary>
    ''' The fields are Shared, so one set of indices serves every S10_rs03 and every S10_Slots_rs03,
    ''' and Friend lets S10_Slots_rs03 in the same assembly read them directly; each field holds 0
    ''' until Initialize_slotindex writes it.
    ''' </summary>
    Friend Shared slotindex_aufnr As Integer
    Friend Shared slotindex_vornr As Integer
    Friend Shared slotindex_ntanf As Integer
    Friend Shared slotindex_ntanz As Integer
    Friend Shared slotindex_ntend As Integer
    Friend Shared slotindex_ntenz As Integer
    Friend Shared slotindex_arbid As Integer
    Friend Shared slotindex_errormessage As Integer
    ''' <summary>
    ''' Looks up each position by name through this instance's ic and writes it into the shared
    ''' fields, so one call sets them for all instances. The strings must match the slot names
    ''' exactly, e.g. "errormessage". A second call on another instance overwrites all eight fields,
    ''' so the code assumes every rs03 object has the same slot layout.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_aufnr = ic.IndexByName("aufnr")
        slotindex_vornr = ic.IndexByName("vornr")
        slotindex_ntanf = ic.IndexByName("ntanf")
        slotindex_ntanz = ic.IndexByName("ntanz")
        slotindex_ntend = ic.IndexByName("ntend")
        slotindex_ntenz = ic.IndexByName("ntenz")
        slotindex_arbid = ic.IndexByName("arbid")
        slotindex_errormessage = ic.IndexByName("errormessage")
    End Sub
    ''' <summary>
    ''' Getter and setter both go to the slot at slotindex_aufnr on every access and keep no local
    ''' copy, so a value set here is visible to anyone reading that slot through ic or through
    ''' Slot().aufnr.
    ''' </summary>
    Public Property aufnr() As String
        Get
            Return ic.StringByIndex(slotindex_aufnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_aufnr) = Value
        End Set
    End Property
    Public Property vornr() As String
        Get
            Return ic.StringByIndex(slotindex_vornr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vornr) = Value
        End Set
    End Property
    ''' <summary>
    ''' ntanf and ntend are typed Date and use DateByIndex, while their neighbours ntanz and ntenz
    ''' are String and use StringByIndex; changing a property's type means changing both its get and
    ''' set call to the matching ByIndex member.
    ''' </summary>
    Public Property ntanf() As Date
        Get
            Return ic.DateByIndex(slotindex_ntanf)
        End Get
        Set(ByVal Value As Date)
            ic.DateByIndex(slotindex_ntanf) = Value
        End Set
    End Property
    Public Property ntanz() As String
        Get
            Return ic.StringByIndex(slotindex_ntanz)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ntanz) = Value
        End Set
    End Property
    ''' <summary>
    ''' Same Date pattern as ntanf, but it writes and reads through slotindex_ntend, so the two Date
    ''' properties stay separate only while their indices differ.
    ''' </summary>
    Public Property ntend() As Date
        Get
            Return ic.DateByIndex(slotindex_ntend)
        End Get
        Set(ByVal Value As Date)
            ic.DateByIndex(slotindex_ntend) = Value
        End Set
    End Property
    Public Property ntenz() As String
        Get
            Return ic.StringByIndex(slotindex_ntenz)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ntenz) = Value
        End Set
    End Property
    ''' <summary>
    ''' arbid is stored as a String here, and S10_rs03 never converts it; any parsing is up to the
    ''' code that reads it.
    ''' </summary>
    Public Property arbid() As String
        Get
            Return ic.StringByIndex(slotindex_arbid)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbid) = Value
        End Set
    End Property
    ''' <summary>
    ''' errormessage is read and written like the other String properties; nothing in this class
    ''' sets it by itself, so it holds only what some caller or the underlying object wrote.
    ''' </summary>
    Public Property errormessage() As String
        Get
            Return ic.StringByIndex(slotindex_errormessage)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_errormessage) = Value
        End Set
    End Property
    ''' <summary>
    ''' Each call creates a new S10_Slots_rs03 around the same ic, so two calls give different
    ''' wrapper objects that resolve the same slots. The wrapper uses the same shared indices, so
    ''' Initialize_slotindex must have run for it as well.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs03
        Return New S10_Slots_rs03(ic)
    End Function
End Class

''' <summary>
''' Slot-level counterpart to S10_rs03: it exposes the same eight names as S10_rs03's typed
''' properties, but each returns a Slot found through S10_rs03's shared index fields instead of a
''' String or Date value.
''' </summary>
Public Class S10_Slots_rs03
    ''' <summary>
    ''' Public and replaceable like the field in S10_Slots_rs02; each getter below reads it fresh,
    ''' so the wrapper follows whatever object the field holds at that moment.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Usually reached through S10_rs03.Slot(), which passes its own ic; a direct caller passing
    ''' Nothing gets a NullReferenceException on the first property read, not here.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property aufnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_aufnr)
        End Get
    End Property
    Public ReadOnly Property vornr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_vornr)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot for ntanf without going through DateByIndex, so the Date typing of
    ''' S10_rs03.ntanf does not apply to this slot-level access.
    ''' </summary>
    Public ReadOnly Property ntanf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_ntanf)
        End Get
    End Property
    Public ReadOnly Property ntanz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_ntanz)
        End Get
    End Property
    Public ReadOnly Property ntend As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_ntend)
        End Get
    End Property
    Public ReadOnly Property ntenz As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_ntenz)
        End Get
    End Property
    Public ReadOnly Property arbid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_arbid)
        End Get
    End Property
    ''' <summary>
    ''' Uses S10_rs03.slotindex_errormessage, so its position comes from the same lookup that backs
    ''' the typed errormessage property; both views see one slot.
    ''' </summary>
    Public ReadOnly Property errormessage As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs03.slotindex_errormessage)
        End Get
    End Property
End Class

'S10_rs04 Auftragsübersichtsliste
Public Class S10_rs04
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets S10classname to "rs04" only; as with rs03, the shared indices stay unset until
    ''' Initialize_slotindex runs on some instance.
    ''' </summary>
    Public Sub New()
        S10classname = "rs04"
    End Sub
    ''' <summary>
    ''' Eight shared indices for rs04, separate from the fields of every other class here even where
    ''' the names match, e.g. arbidlist also exists in S10_rs05.
    ''' </summary>
    Friend Shared slotindex_werks As Integer
    Friend Shared slotindex_kokrs As Integer
    Friend Shared slotindex_verwe As Integer
    Friend Shared slotindex_arbidlist As Integer
    Friend Shared slotindex_auartlist As Integer
    Friend Shared slotindex_auartevent As Integer
    Friend Shared slotindex_auartlistconf As Integer
    Friend Shared slotindex_refreshtime As Integer
    ''' <summary>
    ''' Fills all eight rs04 indices from this instance's ic in one pass; a misspelled name string
    ''' here would give a wrong position to its property and to the matching slot property in
    ''' S10_Slots_rs04.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_werks = ic.IndexByName("werks")
        slotindex_kokrs = ic.IndexByName("kokrs")
        slotindex_verwe = ic.IndexByName("verwe")
        slotindex_arbidlist = ic.IndexByName("arbidlist")
        slotindex_auartlist = ic.IndexByName("auartlist")
        slotindex_auartevent = ic.IndexByName("auartevent")
        slotindex_auartlistconf = ic.IndexByName("auartlistconf")
        slotindex_refreshtime = ic.IndexByName("refreshtime")
    End Sub
    ''' <summary>
    ''' Like every rs04 property, werks is a String read and written through StringByIndex; it has
    ''' no Date or other typed variant here.
    ''' </summary>
    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_werks) = Value
        End Set
    End Property
    Public Property kokrs() As String
        Get
            Return ic.StringByIndex(slotindex_kokrs)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_kokrs) = Value
        End Set
    End Property
    Public Property verwe() As String
        Get
            Return ic.StringByIndex(slotindex_verwe)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_verwe) = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads S10_rs04.slotindex_arbidlist, which is independent of S10_rs05.slotindex_arbidlist;
    ''' calling Initialize_slotindex on an rs04 instance leaves the rs05 field at its earlier value,
    ''' 0 if never set.
    ''' </summary>
    Public Property arbidlist() As String
        Get
            Return ic.StringByIndex(slotindex_arbidlist)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbidlist) = Value
        End Set
    End Property
    Public Property auartlist() As String
        Get
            Return ic.StringByIndex(slotindex_auartlist)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_auartlist) = Value
        End Set
    End Property
    Public Property auartevent() As String
        Get
            Return ic.StringByIndex(slotindex_auartevent)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_auartevent) = Value
        End Set
    End Property
    Public Property auartlistconf() As String
        Get
            Return ic.StringByIndex(slotindex_auartlistconf)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_auartlistconf) = Value
        End Set
    End Property
    ''' <summary>
    ''' refreshtime is held as a String like the rest of rs04; any conversion to a number or time is
    ''' up to the caller, since this property passes the text through unchanged.
    ''' </summary>
    Public Property refreshtime() As String
        Get
            Return ic.StringByIndex(slotindex_refreshtime)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_refreshtime) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new S10_Slots_rs04 over the same ic on each call, so keeping one result and
    ''' reusing it avoids extra allocations without changing behaviour.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs04
        Return New S10_Slots_rs04(ic)
    End Function
End Class

''' <summary>
''' Slot-level counterpart to S10_rs04, reading S10_rs04's eight shared indices; it has one property
''' for each typed property of that class.
''' </summary>
Public Class S10_Slots_rs04
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Takes the object as given, with no check; all eight properties below resolve against it at
    ''' read time.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property kokrs As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_kokrs)
        End Get
    End Property
    Public ReadOnly Property verwe As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_verwe)
        End Get
    End Property
    Public ReadOnly Property arbidlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_arbidlist)
        End Get
    End Property
    Public ReadOnly Property auartlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_auartlist)
        End Get
    End Property
    Public ReadOnly Property auartevent As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_auartevent)
        End Get
    End Property
    Public ReadOnly Property auartlistconf As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_auartlistconf)
        End Get
    End Property
    ''' <summary>
    ''' Last rs04 slot property; a new rs04 field needs a shared index, a line in
    ''' Initialize_slotindex, a typed property and a property here to stay consistent across both
    ''' views.
    ''' </summary>
    Public ReadOnly Property refreshtime As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs04.slotindex_refreshtime)
        End Get
    End Property
End Class

'S10_rs05 Arbeitsplatzliste Mitarbeiterliste
Public Class S10_rs05
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets S10classname to "rs05"; no index lookup happens here, so Initialize_slotindex must run
    ''' before any rs05 property is used.
    ''' </summary>
    Public Sub New()
        S10classname = "rs05"
    End Sub
    ''' <summary>
    ''' Four shared indices for rs05, covering both the head and list pairs, and filled together by
    ''' Initialize_slotindex.
    ''' </summary>
    Friend Shared slotindex_arbplhead As Integer
    Friend Shared slotindex_arbidhead As Integer
    Friend Shared slotindex_arbpllist As Integer
    Friend Shared slotindex_arbidlist As Integer
    ''' <summary>
    ''' Writes all four rs05 indices from this instance's ic; because they are Shared, a later call
    ''' from another instance replaces them for every rs05 object.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_arbplhead = ic.IndexByName("arbplhead")
        slotindex_arbidhead = ic.IndexByName("arbidhead")
        slotindex_arbpllist = ic.IndexByName("arbpllist")
        slotindex_arbidlist = ic.IndexByName("arbidlist")
    End Sub
    ''' <summary>
    ''' arbplhead and arbidhead are separate String properties with separate indices, so setting one
    ''' never changes the other unless both indices hold the same position.
    ''' </summary>
    Public Property arbplhead() As String
        Get
            Return ic.StringByIndex(slotindex_arbplhead)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbplhead) = Value
        End Set
    End Property
    Public Property arbidhead() As String
        Get
            Return ic.StringByIndex(slotindex_arbidhead)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbidhead) = Value
        End Set
    End Property
    Public Property arbpllist() As String
        Get
            Return ic.StringByIndex(slotindex_arbpllist)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbpllist) = Value
        End Set
    End Property
    ''' <summary>
    ''' Uses S10_rs05.slotindex_arbidlist, not the rs04 field of the same name, so each class needs
    ''' its own initialization before this property returns the right slot.
    ''' </summary>
    Public Property arbidlist() As String
        Get
            Return ic.StringByIndex(slotindex_arbidlist)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_arbidlist) = Value
        End Set
    End Property
    ''' <summary>
    ''' Wraps the same ic in a new S10_Slots_rs05, tying the slot view to the same object and the
    ''' same shared indices as this instance.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs05
        Return New S10_Slots_rs05(ic)
    End Function
End Class

''' <summary>
''' Slot-level counterpart to S10_rs05, with one property for each of its four shared indices.
''' </summary>
Public Class S10_Slots_rs05
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property arbplhead As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs05.slotindex_arbplhead)
        End Get
    End Property
    Public ReadOnly Property arbidhead As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs05.slotindex_arbidhead)
        End Get
    End Property
    Public ReadOnly Property arbpllist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs05.slotindex_arbpllist)
        End Get
    End Property
    ''' <summary>
    ''' Reads S10_rs05.slotindex_arbidlist, matching the typed arbidlist property of S10_rs05 rather
    ''' than the one in S10_rs04.
    ''' </summary>
    Public ReadOnly Property arbidlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs05.slotindex_arbidlist)
        End Get
    End Property
End Class

'S10_rs06 Partnerdaten
Public Class S10_rs06
    Inherits NormeLor.Any

    ''' <summary>
    ''' Sets S10classname to "rs06"; the shared indices are filled only by Initialize_slotindex, not
    ''' by this constructor.
    ''' </summary>
    Public Sub New()
        S10classname = "rs06"
    End Sub
    ''' <summary>
    ''' Six shared indices for rs06; several names such as name1 and telf1 also appear among the
    ''' S10_rs02 slots, but these are separate fields with their own values.
    ''' </summary>
    Friend Shared slotindex_parnr As Integer
    Friend Shared slotindex_name1 As Integer
    Friend Shared slotindex_namev As Integer
    Friend Shared slotindex_titel_ap As Integer
    Friend Shared slotindex_telf1 As Integer
    Friend Shared slotindex_telfm As Integer
    ''' <summary>
    ''' Looks up all six rs06 positions by name through this instance's ic; the strings, e.g.
    ''' "titel_ap", must match the slot names exactly, or the wrong position is stored for that
    ''' property.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_parnr = ic.IndexByName("parnr")
        slotindex_name1 = ic.IndexByName("name1")
        slotindex_namev = ic.IndexByName("namev")
        slotindex_titel_ap = ic.IndexByName("titel_ap")
        slotindex_telf1 = ic.IndexByName("telf1")
        slotindex_telfm = ic.IndexByName("telfm")
    End Sub
    ''' <summary>
    ''' parnr, like every rs06 property, is a String going straight to its slot through
    ''' StringByIndex on each get and set.
    ''' </summary>
    Public Property parnr() As String
        Get
            Return ic.StringByIndex(slotindex_parnr)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_parnr) = Value
        End Set
    End Property
    Public Property name1() As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_name1) = Value
        End Set
    End Property
    Public Property namev() As String
        Get
            Return ic.StringByIndex(slotindex_namev)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_namev) = Value
        End Set
    End Property
    ''' <summary>
    ''' titel_ap uses its own index field; the underscore in the name is matched by the literal
    ''' "titel_ap" in Initialize_slotindex.
    ''' </summary>
    Public Property titel_ap() As String
        Get
            Return ic.StringByIndex(slotindex_titel_ap)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_titel_ap) = Value
        End Set
    End Property
    Public Property telf1() As String
        Get
            Return ic.StringByIndex(slotindex_telf1)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_telf1) = Value
        End Set
    End Property
    ''' <summary>
    ''' telfm and telf1 read two separate indices, so they are two slots, not two views of one
    ''' value.
    ''' </summary>
    Public Property telfm() As String
        Get
            Return ic.StringByIndex(slotindex_telfm)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_telfm) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a fresh S10_Slots_rs06 around the same ic; the wrapper relies on rs06's shared
    ''' indices having been filled first.
    ''' </summary>
    Public Function Slot() As S10_Slots_rs06
        Return New S10_Slots_rs06(ic)
    End Function
End Class

''' <summary>
''' Slot-level counterpart to S10_rs06, returning a Slot for each of its six shared indices instead
''' of the String values.
''' </summary>
Public Class S10_Slots_rs06
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property parnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_parnr)
        End Get
    End Property
    Public ReadOnly Property name1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_name1)
        End Get
    End Property
    Public ReadOnly Property namev As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_namev)
        End Get
    End Property
    Public ReadOnly Property titel_ap As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_titel_ap)
        End Get
    End Property
    Public ReadOnly Property telf1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_telf1)
        End Get
    End Property
    ''' <summary>
    ''' Last rs06 slot property; it reads S10_rs06.slotindex_telfm, so its position comes from the
    ''' same lookup as the typed telfm property.
    ''' </summary>
    Public ReadOnly Property telfm As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_rs06.slotindex_telfm)
        End Get
    End Property
End Class
