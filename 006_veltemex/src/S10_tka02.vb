' Gives string get and set access to the bukrs and kokrs fields of a tka02 object, using slot
' indexes cached in shared fields by Initialize_slotindex. Both fields sit at index 0 until that
' method has run.
Imports NormeLor
Imports System.Web
Public Class S10_tka02
	Inherits Any

	Public Sub New()
		S10classname = "tka02"
	End Sub

	Friend Shared slotindex_bukrs As Integer
	Friend Shared slotindex_kokrs As Integer

	Public Sub Initialize_slotindex()
		slotindex_bukrs = ic.IndexByName("bukrs")
		slotindex_kokrs = ic.IndexByName("kokrs")

	End Sub

	Public Property bukrs As String
		Get
			Return ic.StringByIndex(slotindex_bukrs)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_bukrs) = value
		End Set
	End Property

	Public Property kokrs As String
		Get
			Return ic.StringByIndex(slotindex_kokrs)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kokrs) = value
		End Set
	End Property

	Public Function Slot() As S10_Slots_tka02
		Return New S10_Slots_tka02(ic)
	End Function
End Class
