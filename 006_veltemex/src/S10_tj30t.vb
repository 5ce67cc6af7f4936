' Gives string get and set access to the six fields of a tj30t object: stsma, estat, spras, txt04,
' txt30 and ltext. Initialize_slotindex turns each name into a slot index once and stores it in a
' shared field. The properties then pass that index to StringByIndex, and Slot hands the same
' object to S10_Slots_tj30t, which reads these indexes too. Skipping the initialization leaves all
' six indexes at 0, so every property reads and writes one slot.
Imports NormeLor
Imports System.Web
Public Class S10_tj30t
	Inherits Any

	Public Sub New()
		S10classname = "tj30t"
	End Sub

	Friend Shared slotindex_stsma As Integer
	Friend Shared slotindex_estat As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_txt04 As Integer
	Friend Shared slotindex_txt30 As Integer
	Friend Shared slotindex_ltext As Integer

	''' <summary>
	''' Calling this from any instance replaces the indexes for all instances, so it assumes every
	''' tj30t object has the same field layout.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_stsma = ic.IndexByName("stsma")
		slotindex_estat = ic.IndexByName("estat")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_txt04 = ic.IndexByName("txt04")
		slotindex_txt30 = ic.IndexByName("txt30")
		slotindex_ltext = ic.IndexByName("ltext")

	End Sub

	Public Property stsma As String
		Get
			Return ic.StringByIndex(slotindex_stsma)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_stsma) = value
		End Set
	End Property

	Public Property estat As String
		Get
			Return ic.StringByIndex(slotindex_estat)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_estat) = value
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

	Public Property ltext As String
		Get
			Return ic.StringByIndex(slotindex_ltext)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_ltext) = value
		End Set
	End Property

	Public Function Slot() As S10_Slots_tj30t
		Return New S10_Slots_tj30t(ic)
	End Function
End Class
