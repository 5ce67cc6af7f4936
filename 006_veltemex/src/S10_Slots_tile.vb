Imports NormeLor
Imports System.Web
''' <summary>
''' Slot-level counterpart of S10_tile. Each property returns the Slot for a field rather than its
''' value. It uses the indexes set by S10_tile.Initialize_slotindex.
''' </summary>
Public Class S10_Slots_tile
	''' <summary>
	''' Public and writable, so assigning another object here makes every later getter resolve its
	''' Slot against that object; the wrapper holds no state of its own.
	''' </summary>
	Public ic As SmaragdObject
	''' <summary>
	''' Only stores the reference without checking it, so passing Nothing still succeeds here but
	''' makes each property getter throw NullReferenceException when read.
	''' </summary>
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	Public ReadOnly Property id As Slot
		Get
			' The index is read from the shared S10_tile field on every call, not cached, so it
			' must already hold its value when any getter first runs.
			Return ic.SlotByIndex(S10_tile.slotindex_id)
		End Get
	End Property
	Public ReadOnly Property tabname As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_tabname)
		End Get
	End Property
	Public ReadOnly Property title As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_title)
		End Get
	End Property
	Public ReadOnly Property icon As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_icon)
		End Get
	End Property
	Public ReadOnly Property size As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_size)
		End Get
	End Property
	Public ReadOnly Property layout As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_layout)
		End Get
	End Property
	Public ReadOnly Property indicator As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_indicator)
		End Get
	End Property
	Public ReadOnly Property bottomtext As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_bottomtext)
		End Get
	End Property
	Public ReadOnly Property html As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_html)
		End Get
	End Property
	''' <summary>
	''' Like every getter here, this asks ic for the slot afresh each time, so two reads can return
	''' different Slots if ic is reassigned between them.
	''' </summary>
	Public ReadOnly Property layoutpart As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_layoutpart)
		End Get
	End Property
	Public ReadOnly Property active As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_active)
		End Get
	End Property
	Public ReadOnly Property addon As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_addon)
		End Get
	End Property
	Public ReadOnly Property info1 As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_info1)
		End Get
	End Property
	Public ReadOnly Property info2 As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_info2)
		End Get
	End Property
	Public ReadOnly Property info3 As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_info3)
		End Get
	End Property
	''' <summary>
	''' Returns a Slot even for rfc_input and rfc_output, which S10_tile exposes as Folder. Both
	''' views use the same index.
	''' </summary>
	Public ReadOnly Property rfc_input As Slot
		Get
			Return ic.SlotByIndex(S10_tile.slotindex_rfc_input)
		End Get
	End Property
	Public ReadOnly Property rfc_output As Slot
		Get
			' Uses the same slotindex_rfc_output field as S10_tile, so changing that index alters
			' both views together.
			Return ic.SlotByIndex(S10_tile.slotindex_rfc_output)
		End Get
	End Property
End Class
