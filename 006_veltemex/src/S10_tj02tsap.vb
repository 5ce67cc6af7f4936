' Gives string get and set access to the istat, spras, txt04 and txt30 fields of a tj02tsap
' object. Initialize_slotindex caches each field's slot index in a shared field, and both the
' properties here and S10_Slots_tj02tsap depend on those indexes. Reading or writing before that
' call uses index 0 for all four fields.
Imports NormeLor
Imports System.Web
Public Class S10_tj02tsap
	Inherits Any

	Public Sub New()
		S10classname = "tj02tsap"
	End Sub

	Friend Shared slotindex_istat As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_txt04 As Integer
	Friend Shared slotindex_txt30 As Integer

	''' <summary>
	''' Because the indexes are Shared, this call affects every instance and the S10_Slots_tj02tsap
	''' wrapper alike.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_istat = ic.IndexByName("istat")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_txt04 = ic.IndexByName("txt04")
		slotindex_txt30 = ic.IndexByName("txt30")

	End Sub

	Public Property istat As String
		Get
			Return ic.StringByIndex(slotindex_istat)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_istat) = value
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

	Public Property txt04 As String
		Get
			Return ic.StringByIndex(slotindex_txt04)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_txt04) = value
		End Set
	End Property

	Public Property txt30 As String
		Get
			Return ic.StringByIndex(slotindex_txt30)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_txt30) = value
		End Set
	End Property

	Public Function Slot() As S10_Slots_tj02tsap
		Return New S10_Slots_tj02tsap(ic)
	End Function
End Class
