' Exposes each named field of a ticket object as a Slot rather than as a plain value, by passing
' the matching shared index from S10_ticket to SlotByIndex on the SmaragdObject given to the
' constructor. No lookup result is cached. Every property read calls SlotByIndex again with
' whatever index S10_ticket holds at that moment, so those indexes must be set before any property
' here is read.
Imports NormeLor
Imports System.Web

Public Class S10_Slots_ticket
	Public ic As SmaragdObject
	''' <summary>
	''' The object is kept in the public field ic, which all sixteen properties read through.
	''' Because ic is a public, writable field, a caller can replace it later, and every read after
	''' that goes to the new object.
	''' </summary>
	Public Sub New(ByVal myic As normelor.SmaragdObject)
		ic = myic
	End Sub

	''' <summary>
	''' Each property name here matches a Friend Shared slotindex_ field on S10_ticket, and the
	''' class only compiles while that field exists. Adding a field therefore means adding both the
	''' index there and the property here.
	''' </summary>
	Public ReadOnly Property key As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_key)
		End Get
	End Property
	Public ReadOnly Property username As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_username)
		End Get
	End Property
	Public ReadOnly Property created As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_created)
		End Get
	End Property
	Public ReadOnly Property createdby As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_createdby)
		End Get
	End Property
	Public ReadOnly Property valid_until As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_valid_until)
		End Get
	End Property
	Public ReadOnly Property valid_days As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_valid_days)
		End Get
	End Property
	Public ReadOnly Property valid As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_valid)
		End Get
	End Property
	Public ReadOnly Property valid_html As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_valid_html)
		End Get
	End Property
	Public ReadOnly Property unvalid_reason As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_unvalid_reason)
		End Get
	End Property
	Public ReadOnly Property unvalid_reason_html As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_unvalid_reason_html)
		End Get
	End Property
	Public ReadOnly Property email As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_email)
		End Get
	End Property
	Public ReadOnly Property failed_attempts As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_failed_attempts)
		End Get
	End Property
	Public ReadOnly Property locked As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_locked)
		End Get
	End Property
	Public ReadOnly Property selected As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_selected)
		End Get
	End Property
	Public ReadOnly Property select_html As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_select_html)
		End Get
	End Property
	Public ReadOnly Property myuser As Slot
		Get
			Return ic.SlotByIndex(S10_ticket.slotindex_myuser)
		End Get
	End Property
End Class
