' Gives named access to the Slot handles of one customer-order SmaragdObject, not to the values in
' those slots. The constructor stores the object in ic. Each read-only property then asks ic for
' the Slot at the position held in the matching slotindex_ field of S10_customerorder, so vbeln
' reads slotindex_vbeln, kunnr reads slotindex_kunnr, and so on down the list. Nothing is cached:
' every read does a fresh lookup with the index as it stands at that moment. Those index fields
' must therefore hold the right positions before any property is read. The class keeps no state
' besides ic.
Imports NormeLor

''' <summary>
''' Plain wrapper that does not inherit NormeLor.Any. It has the same shape as
''' S10_Slots_customerordermsg and S10_Slots_customerorderpos below, which their owning classes
''' build through Slot(), passing in their own ic.
''' </summary>
Public Class S10_Slots_customerorder
	''' <summary>
	''' Public and reassignable: pointing ic at another SmaragdObject makes every property below
	''' resolve against that object from the next read on, with the same index positions.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	''' <summary>
	''' No check is made on myic. If it is Nothing, construction still succeeds and the first
	''' property read fails with a NullReferenceException when it calls SlotByIndex.
	''' </summary>
	Public Sub New(myic As SmaragdObject)
		ic = myic
	End Sub
	''' <summary>
	''' Each property is ReadOnly and returns a Slot rather than its value, so a caller can work
	''' with the handle it gets back but can't change which slot a name points to. A new property
	''' only compiles if S10_customerorder has a field whose name is slotindex_ followed by the same
	''' name.
	''' </summary>
	ReadOnly Property vbeln As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_vbeln)
		End Get
	End Property
	ReadOnly Property kunnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_kunnr)
		End Get
	End Property
	ReadOnly Property vkorg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_vkorg)
		End Get
	End Property
	ReadOnly Property vtweg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_vtweg)
		End Get
	End Property
	ReadOnly Property spart As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_spart)
		End Get
	End Property
	ReadOnly Property offervbeln As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_offervbeln)
		End Get
	End Property
	ReadOnly Property auarttext As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_auarttext)
		End Get
	End Property
	ReadOnly Property wkunnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_wkunnr)
		End Get
	End Property
	ReadOnly Property wkunnrtext As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_wkunnrtext)
		End Get
	End Property
	ReadOnly Property bstkd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_bstkd)
		End Get
	End Property
	ReadOnly Property bsark As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_bsark)
		End Get
	End Property
	''' <summary>
	''' The dropdown_ slots are looked up through their own index fields, separate from the plain
	''' slot beside them. So bsark and dropdown_bsark are two distinct positions in ic, even though
	''' both are read the same way.
	''' </summary>
	ReadOnly Property dropdown_bsark As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_bsark)
		End Get
	End Property
	ReadOnly Property inco1 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_inco1)
		End Get
	End Property
	ReadOnly Property dropdown_inco1 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_inco1)
		End Get
	End Property
	ReadOnly Property inco2 As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_inco2)
		End Get
	End Property
	ReadOnly Property zterm As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_zterm)
		End Get
	End Property
	ReadOnly Property dropdown_zterm As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_zterm)
		End Get
	End Property
	ReadOnly Property bstdk As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_bstdk)
		End Get
	End Property
	''' <summary>
	''' bstdk and bstdkymd also resolve through two separate index fields. The ketdat, prsdt and
	''' gwldt pairs below work the same way, so each member of a pair is a slot of its own.
	''' </summary>
	ReadOnly Property bstdkymd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_bstdkymd)
		End Get
	End Property
	ReadOnly Property ihrez As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_ihrez)
		End Get
	End Property
	ReadOnly Property ketdat As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_ketdat)
		End Get
	End Property
	ReadOnly Property ketdatymd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_ketdatymd)
		End Get
	End Property
	ReadOnly Property prsdt As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_prsdt)
		End Get
	End Property
	ReadOnly Property prsdtymd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_prsdtymd)
		End Get
	End Property
	ReadOnly Property autlf As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_autlf)
		End Get
	End Property
	ReadOnly Property vsbed As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_vsbed)
		End Get
	End Property
	ReadOnly Property dropdown_vsbed As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_vsbed)
		End Get
	End Property
	ReadOnly Property vsart As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_vsart)
		End Get
	End Property
	ReadOnly Property dropdown_vsart As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_vsart)
		End Get
	End Property
	ReadOnly Property contn As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_contn)
		End Get
	End Property
	ReadOnly Property dropdown_contn As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_contn)
		End Get
	End Property
	ReadOnly Property augru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_augru)
		End Get
	End Property
	ReadOnly Property dropdown_augru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_augru)
		End Get
	End Property
	ReadOnly Property regru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_regru)
		End Get
	End Property
	ReadOnly Property dropdown_regru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_regru)
		End Get
	End Property
	''' <summary>
	''' The regru_ group keeps the same split: regru_fu_code, regru_refund_control,
	''' regru_refund_code and regru_refund_type each have a dropdown_ partner with a separate index.
	''' </summary>
	ReadOnly Property regru_fu_code As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_regru_fu_code)
		End Get
	End Property
	ReadOnly Property dropdown_regru_fu_code As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_regru_fu_code)
		End Get
	End Property
	ReadOnly Property regru_refund_control As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_regru_refund_control)
		End Get
	End Property
	ReadOnly Property dropdown_regru_refund_control As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_regru_refund_control)
		End Get
	End Property
	ReadOnly Property regru_refund_code As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_regru_refund_code)
		End Get
	End Property
	ReadOnly Property dropdown_regru_refund_code As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_regru_refund_code)
		End Get
	End Property
	ReadOnly Property regru_refund_type As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_regru_refund_type)
		End Get
	End Property
	ReadOnly Property dropdown_regru_refund_type As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_regru_refund_type)
		End Get
	End Property
	ReadOnly Property dwerk As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dwerk)
		End Get
	End Property
	ReadOnly Property dropdown_dwerk As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_dwerk)
		End Get
	End Property
	ReadOnly Property delco As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_delco)
		End Get
	End Property
	ReadOnly Property dropdown_delco As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dropdown_delco)
		End Get
	End Property
	ReadOnly Property gwldt As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_gwldt)
		End Get
	End Property
	ReadOnly Property gwldtymd As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_gwldtymd)
		End Get
	End Property
	ReadOnly Property auart As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_auart)
		End Get
	End Property
	''' <summary>
	''' Each read goes back to ic and to the current index field. A read made after
	''' slotindex_poscount changes uses the new position; it does not return a handle kept from an
	''' earlier read.
	''' </summary>
	ReadOnly Property poscount As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_poscount)
		End Get
	End Property
	ReadOnly Property netwr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_netwr)
		End Get
	End Property
	ReadOnly Property waerk As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_waerk)
		End Get
	End Property
	ReadOnly Property calling_screen As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_calling_screen)
		End Get
	End Property
	ReadOnly Property material_searchtext As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_material_searchtext)
		End Get
	End Property
	ReadOnly Property material_searchtype As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_material_searchtype)
		End Get
	End Property
	ReadOnly Property material_searchcomment As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_material_searchcomment)
		End Get
	End Property
	ReadOnly Property materialsearch_updatelevel As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_materialsearch_updatelevel)
		End Get
	End Property
	''' <summary>
	''' positions and materialsearch come back as Slot like every other member here. The wrapper
	''' makes no distinction by the kind of value a slot carries.
	''' </summary>
	ReadOnly Property positions As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_positions)
		End Get
	End Property
	ReadOnly Property materialsearch As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_materialsearch)
		End Get
	End Property
	ReadOnly Property contacts_input As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_contacts_input)
		End Get
	End Property
	ReadOnly Property contacts_output As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_contacts_output)
		End Get
	End Property
	ReadOnly Property ddl As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_ddl)
		End Get
	End Property
	''' <summary>
	''' dwerk_input and dwerk_output are separate slots from dwerk and dropdown_dwerk, each with its
	''' own index field.
	''' </summary>
	ReadOnly Property dwerk_input As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dwerk_input)
		End Get
	End Property
	ReadOnly Property dwerk_output As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_dwerk_output)
		End Get
	End Property
	ReadOnly Property all_t173t As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_all_t173t)
		End Get
	End Property
	ReadOnly Property all_t176t As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_all_t176t)
		End Get
	End Property
	ReadOnly Property all_tinct As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_all_tinct)
		End Get
	End Property
	ReadOnly Property all_tvzbt As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_all_tvzbt)
		End Get
	End Property

	''' <summary>
	''' Like every property here, texts passes its index to SlotByIndex unchecked. A wrong or unset
	''' value in S10_customerorder is caught only by whatever SlotByIndex does with it.
	''' </summary>
	ReadOnly Property texts As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_texts)
		End Get
	End Property
	ReadOnly Property rfc_input As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_rfc_input)
		End Get
	End Property
	ReadOnly Property rfc_output As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_rfc_output)
		End Get
	End Property
	ReadOnly Property compmsg As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_compmsg)
		End Get
	End Property
	ReadOnly Property rfcmessages As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_rfcmessages)
		End Get
	End Property
	''' <summary>
	''' Last property in the list. A slot that S10_customerorder gains later is reachable through
	''' this wrapper only once a matching property is added here.
	''' </summary>
	ReadOnly Property mysapdialog As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorder.slotindex_mysapdialog)
		End Get
	End Property
End Class
