' Gives string get and set access to the spras, parvw and pabez fields of a tpaum object, through
' slot indexes that Initialize_slotindex looks up once and keeps in shared fields. Until that
' method runs, all three properties address index 0.
Imports NormeLor
Imports System.Web
Public Class S10_tpaum
	Inherits Any

	Public Sub New()
		S10classname = "tpaum"
	End Sub

	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_parvw As Integer
	Friend Shared slotindex_pabez As Integer

	Public Sub Initialize_slotindex()
		slotindex_spras = ic.IndexByName("spras")
		slotindex_parvw = ic.IndexByName("parvw")
		slotindex_pabez = ic.IndexByName("pabez")

	End Sub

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

	Public Property pabez As String
		Get
			Return ic.StringByIndex(slotindex_pabez)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pabez) = value
		End Set
	End Property

	''' <summary>
	''' Each call builds a new S10_Slots_tpaum around this object's ic.
	''' </summary>
	Public Function Slot() As S10_Slots_tpaum
		Return New S10_Slots_tpaum(ic)
	End Function
End Class
