' Gives string get and set access to the mandt, spras, pafkt and vtext fields of a tpfkt object.
' Initialize_slotindex caches their slot indexes in shared fields, which these properties and
' S10_Slots_tpfkt both read. Until it has run, each index is 0 and the four properties collide on
' one slot.
Imports NormeLor
Imports System.Web
Public Class S10_tpfkt
	Inherits Any

	Public Sub New()
		S10classname = "tpfkt"
	End Sub

	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_pafkt As Integer
	Friend Shared slotindex_vtext As Integer

	''' <summary>
	''' One call fixes the indexes for every tpfkt instance; calling it again from any instance
	''' replaces them for all.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_pafkt = ic.IndexByName("pafkt")
		slotindex_vtext = ic.IndexByName("vtext")

	End Sub

	Public Property mandt As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property

	Public Property spras As String
		Get
			Return ic.StringByIndex(slotindex_spras)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_spras) = value
		End Set
	End Property

	Public Property pafkt As String
		Get
			Return ic.StringByIndex(slotindex_pafkt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pafkt) = value
		End Set
	End Property

	Public Property vtext As String
		Get
			Return ic.StringByIndex(slotindex_vtext)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_vtext) = value
		End Set
	End Property

	Public Function Slot() As S10_Slots_tpfkt
		Return New S10_Slots_tpfkt(ic)
	End Function
End Class
