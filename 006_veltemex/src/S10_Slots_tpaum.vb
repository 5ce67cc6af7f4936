Imports NormeLor
Imports System.Web
''' <summary>
''' Slot access for tpaum fields. It relies on S10_tpaum.Initialize_slotindex.
''' </summary>
Public Class S10_Slots_tpaum
	''' <summary>
	''' Writable public reference; every getter below looks up its Slot in whatever object this
	''' holds at call time.
	''' </summary>
	Public ic As SmaragdObject
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property spras As Slot
		Get
			' Index comes from S10_tpaum, read per call.
			Return ic.SlotByIndex(S10_tpaum.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property parvw As Slot
		Get
			Return ic.SlotByIndex(S10_tpaum.slotindex_parvw)
		End Get
	End Property
	Public ReadOnly Property pabez As Slot
		Get
			Return ic.SlotByIndex(S10_tpaum.slotindex_pabez)
		End Get
	End Property
End Class
