' Returns the bukrs and kokrs fields of a SmaragdObject as Slot objects, using the shared indexes
' that S10_tka02.Initialize_slotindex sets.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tka02
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property bukrs As Slot
		Get
			Return ic.SlotByIndex(S10_tka02.slotindex_bukrs)
		End Get
	End Property
	Public ReadOnly Property kokrs As Slot
		Get
			Return ic.SlotByIndex(S10_tka02.slotindex_kokrs)
		End Get
	End Property
End Class
