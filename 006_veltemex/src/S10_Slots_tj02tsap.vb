' Gives the istat, spras, txt04 and txt30 fields of a SmaragdObject as Slot objects through the
' shared indexes of S10_tj02tsap. Those indexes stay 0 until its Initialize_slotindex runs, so
' reads made earlier all point at index 0.
Imports NormeLor
Imports System.Web
Public Class S10_Slots_tj02tsap
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property istat As Slot
		Get
			Return ic.SlotByIndex(S10_tj02tsap.slotindex_istat)
		End Get
	End Property
	Public ReadOnly Property spras As Slot
		Get
			Return ic.SlotByIndex(S10_tj02tsap.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property txt04 As Slot
		Get
			Return ic.SlotByIndex(S10_tj02tsap.slotindex_txt04)
		End Get
	End Property
	Public ReadOnly Property txt30 As Slot
		Get
			Return ic.SlotByIndex(S10_tj02tsap.slotindex_txt30)
		End Get
	End Property
End Class
