' Hands out the mandt, spras, parvw and vtext fields of a SmaragdObject as Slot objects, reading
' the shared indexes of S10_tpart on each call. Those indexes must first be filled by
' S10_tpart.Initialize_slotindex, or all four stay at 0.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tpart
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property mandt As Slot
		Get
			Return ic.SlotByIndex(S10_tpart.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tpart.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property parvw As Slot
		Get
			Return ic.SlotByIndex(S10_tpart.slotindex_parvw)
		End Get
	End Property
	Public ReadOnly Property vtext As Slot
		Get
			Return ic.SlotByIndex(S10_tpart.slotindex_vtext)
		End Get
	End Property
End Class
