Imports NormeLor
Imports System.Web
''' <summary>
''' Slot access for tprit fields. It relies on S10_tprit.Initialize_slotindex.
''' </summary>
Public Class S10_Slots_tprit
	''' <summary>
	''' Public and reassignable; each getter below resolves against the object held here when it is
	''' called.
	''' </summary>
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	''' <summary>
	''' Reads S10_tprit.slotindex_mandt on every call, so the index must be set before first use.
	''' </summary>
	Public ReadOnly Property mandt As Slot
		Get
			Return ic.SlotByIndex(S10_tprit.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tprit.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property lprio As Slot
		Get
			Return ic.SlotByIndex(S10_tprit.slotindex_lprio)
		End Get
	End Property
	Public ReadOnly Property bezei As Slot
		Get
			' Same per-call lookup; nothing here caches the returned Slot.
			Return ic.SlotByIndex(S10_tprit.slotindex_bezei)
		End Get
	End Property
End Class
