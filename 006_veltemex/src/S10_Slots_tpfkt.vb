' Wraps a SmaragdObject so that its mandt, spras, pafkt and vtext fields come back as Slot
' objects, found through the shared indexes of S10_tpfkt. Those indexes are only meaningful after
' S10_tpfkt.Initialize_slotindex has run.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tpfkt
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property mandt As Slot
		Get
			Return ic.SlotByIndex(S10_tpfkt.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tpfkt.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property pafkt As Slot
		Get
			Return ic.SlotByIndex(S10_tpfkt.slotindex_pafkt)
		End Get
	End Property
	Public ReadOnly Property vtext As Slot
		Get
			Return ic.SlotByIndex(S10_tpfkt.slotindex_vtext)
		End Get
	End Property
End Class
