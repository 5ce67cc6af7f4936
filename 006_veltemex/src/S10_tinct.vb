' Gives string get and set access to the mandt, spras, inco1 and bezei fields of a tinct object.
' Initialize_slotindex resolves each name to a slot index once and caches it in a shared field,
' which both these properties and S10_Slots_tinct read. Until that method runs every index is 0,
' so all four properties would address the same slot.
Imports NormeLor

Imports System.Web
Public Class S10_tinct
	Inherits Any

	Public Sub New()
		S10classname = "tinct"
	End Sub

	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_inco1 As Integer
	Friend Shared slotindex_bezei As Integer

	''' <summary>
	''' One call fills the indexes for every instance at once. A later call from another instance
	''' overwrites them for all instances.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_inco1 = ic.IndexByName("inco1")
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

	Public Property inco1 As String
		Get
			Return ic.StringByIndex(slotindex_inco1)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_inco1) = value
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

	Public Function Slot() As S10_Slots_tinct
		Return New S10_Slots_tinct(ic)
	End Function
End Class
