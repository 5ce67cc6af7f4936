' Gives Slot access to the six fields that S10_tj30t also exposes as strings, by passing that
' class's shared indexes to SlotByIndex on every read. The indexes come from
' S10_tj30t.Initialize_slotindex. Until it runs they are all 0, and every property yields the slot
' at that one index.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tj30t
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property stsma As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_stsma)
		End Get
	End Property
	Public ReadOnly Property estat As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_estat)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property txt04 As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_txt04)
		End Get
	End Property
	Public ReadOnly Property txt30 As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_txt30)
		End Get
	End Property
	Public ReadOnly Property ltext As Slot
		Get
			Return ic.SlotByIndex(S10_tj30t.slotindex_ltext)
		End Get
	End Property
End Class
