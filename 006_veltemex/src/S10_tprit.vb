' Gives string get and set access to the mandt, spras, lprio and bezei fields of a tprit object.
' Initialize_slotindex caches their slot indexes once in shared fields, which these properties and
' S10_Slots_tprit both rely on. Before that call every index is 0, so all four properties would
' point at the same slot.
Imports NormeLor
Imports System.Web
Public Class S10_tprit
	Inherits Any

	Public Sub New()
		S10classname = "tprit"
	End Sub

	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_lprio As Integer
	Friend Shared slotindex_bezei As Integer

	''' <summary>
	''' The indexes are shared by all instances, so the last call here, from whichever instance,
	''' decides them.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_lprio = ic.IndexByName("lprio")
		slotindex_bezei = ic.IndexByName("bezei")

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

	Public Property lprio As String
		Get
			Return ic.StringByIndex(slotindex_lprio)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_lprio) = value
		End Set
	End Property

	Public Property bezei As String
		Get
			Return ic.StringByIndex(slotindex_bezei)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_bezei) = value
		End Set
	End Property

	Public Function Slot() As S10_Slots_tprit
		Return New S10_Slots_tprit(ic)
	End Function
End Class
