' Hands out the mandt, spras, inco1 and bezei fields of a SmaragdObject as Slot objects, using the
' shared indexes that S10_tinct.Initialize_slotindex sets. Until that call every index is still 0,
' so all four properties return the same slot.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tinct
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property mandt As Slot
		Get
			Return ic.SlotByIndex(S10_tinct.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tinct.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property inco1 As Slot
		Get
			Return ic.SlotByIndex(S10_tinct.slotindex_inco1)
		End Get
	End Property
	Public ReadOnly Property bezei As Slot
		Get
			Return ic.SlotByIndex(S10_tinct.slotindex_bezei)
		End Get
	End Property
End Class
