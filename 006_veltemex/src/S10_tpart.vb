' Gives string get and set access to the mandt, spras, parvw and vtext fields of a tpart object.
' Initialize_slotindex caches each name's slot index in a shared field. These properties read
' those indexes, and so does S10_Slots_tpart, which Slot returns. Before the first call all four
' indexes are 0.
Imports NormeLor
Imports System.Web
Public Class S10_tpart
	Inherits Any

	Public Sub New()
		S10classname = "tpart"
	End Sub

	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_parvw As Integer
	Friend Shared slotindex_vtext As Integer

	''' <summary>
	''' Being Shared, the indexes set here serve every instance; a call from another instance
	''' overwrites them for all.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_parvw = ic.IndexByName("parvw")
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

	Public Property parvw As String
		Get
			Return ic.StringByIndex(slotindex_parvw)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_parvw) = value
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

	Public Function Slot() As S10_Slots_tpart
		Return New S10_Slots_tpart(ic)
	End Function
End Class
