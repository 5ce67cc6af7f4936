' Gives string get and set access to the eighteen fields of a tq80 object. Initialize_slotindex
' resolves each field name to a slot index once and stores it in a Friend Shared field. Every
' property then reads or writes through StringByIndex with that cached index. Slot returns an
' S10_Slots_tq80 around the same object for callers that want the Slot form. Initialization must
' come first: until it runs all eighteen indexes are 0, so any property reads or overwrites the
' same slot regardless of its name.
Imports NormeLor
Imports System.Web
Public Class S10_tq80
	Inherits Any

	Public Sub New()
		S10classname = "tq80"
	End Sub

	''' <summary>
	''' There is one set of indexes per class, not per object, so every tq80 instance must share the
	''' field layout these lookups were made on.
	''' </summary>
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_qmart As Integer
	Friend Shared slotindex_qmtyp As Integer
	Friend Shared slotindex_rbnr As Integer
	Friend Shared slotindex_herkz As Integer
	Friend Shared slotindex_bezzt As Integer
	Friend Shared slotindex_qmnuk As Integer
	Friend Shared slotindex_auart As Integer
	Friend Shared slotindex_hscrtp As Integer
	Friend Shared slotindex_oscrtp As Integer
	Friend Shared slotindex_pscrtp As Integer
	Friend Shared slotindex_pargr As Integer
	Friend Shared slotindex_stsma As Integer
	Friend Shared slotindex_smstsma As Integer
	Friend Shared slotindex_artpr As Integer
	Friend Shared slotindex_qmltxt01 As Integer
	Friend Shared slotindex_qmltxt02 As Integer
	Friend Shared slotindex_sakat As Integer

	''' <summary>
	''' Each name is looked up independently and its index stored in its own field. If one name were
	''' dropped from this list, its index would stay 0 and its property would read and write the
	''' slot at index 0 instead.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_qmart = ic.IndexByName("qmart")
		slotindex_qmtyp = ic.IndexByName("qmtyp")
		slotindex_rbnr = ic.IndexByName("rbnr")
		slotindex_herkz = ic.IndexByName("herkz")
		slotindex_bezzt = ic.IndexByName("bezzt")
		slotindex_qmnuk = ic.IndexByName("qmnuk")
		slotindex_auart = ic.IndexByName("auart")
		slotindex_hscrtp = ic.IndexByName("hscrtp")
		slotindex_oscrtp = ic.IndexByName("oscrtp")
		slotindex_pscrtp = ic.IndexByName("pscrtp")
		slotindex_pargr = ic.IndexByName("pargr")
		slotindex_stsma = ic.IndexByName("stsma")
		slotindex_smstsma = ic.IndexByName("smstsma")
		slotindex_artpr = ic.IndexByName("artpr")
		slotindex_qmltxt01 = ic.IndexByName("qmltxt01")
		slotindex_qmltxt02 = ic.IndexByName("qmltxt02")
		slotindex_sakat = ic.IndexByName("sakat")

	End Sub

	''' <summary>
	''' Each property below passes its cached index and the value straight to StringByIndex, with no
	''' check or conversion in this class.
	''' </summary>
	Public Property mandt As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property

	Public Property qmart As String
		Get
			Return ic.StringByIndex(slotindex_qmart)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_qmart) = value
		End Set
	End Property

	Public Property qmtyp As String
		Get
			Return ic.StringByIndex(slotindex_qmtyp)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_qmtyp) = value
		End Set
	End Property

	Public Property rbnr As String
		Get
			Return ic.StringByIndex(slotindex_rbnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_rbnr) = value
		End Set
	End Property

	Public Property herkz As String
		Get
			Return ic.StringByIndex(slotindex_herkz)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_herkz) = value
		End Set
	End Property

	Public Property bezzt As String
		Get
			Return ic.StringByIndex(slotindex_bezzt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_bezzt) = value
		End Set
	End Property

	Public Property qmnuk As String
		Get
			Return ic.StringByIndex(slotindex_qmnuk)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_qmnuk) = value
		End Set
	End Property

	Public Property auart As String
		Get
			Return ic.StringByIndex(slotindex_auart)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_auart) = value
		End Set
	End Property

	Public Property hscrtp As String
		Get
			Return ic.StringByIndex(slotindex_hscrtp)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_hscrtp) = value
		End Set
	End Property

	Public Property oscrtp As String
		Get
			Return ic.StringByIndex(slotindex_oscrtp)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_oscrtp) = value
		End Set
	End Property

	Public Property pscrtp As String
		Get
			Return ic.StringByIndex(slotindex_pscrtp)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pscrtp) = value
		End Set
	End Property

	Public Property pargr As String
		Get
			Return ic.StringByIndex(slotindex_pargr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pargr) = value
		End Set
	End Property

	''' <summary>
	''' This stsma index belongs to tq80 alone; S10_tj30t has a field of the same name with its own
	''' index, looked up on its own object, and the two need not be equal.
	''' </summary>
	Public Property stsma As String
		Get
			Return ic.StringByIndex(slotindex_stsma)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_stsma) = value
		End Set
	End Property

	''' <summary>
	''' smstsma is a separate field from stsma with its own index, so setting one leaves the other
	''' untouched here.
	''' </summary>
	Public Property smstsma As String
		Get
			Return ic.StringByIndex(slotindex_smstsma)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_smstsma) = value
		End Set
	End Property

	Public Property artpr As String
		Get
			Return ic.StringByIndex(slotindex_artpr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_artpr) = value
		End Set
	End Property

	Public Property qmltxt01 As String
		Get
			Return ic.StringByIndex(slotindex_qmltxt01)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_qmltxt01) = value
		End Set
	End Property

	Public Property qmltxt02 As String
		Get
			Return ic.StringByIndex(slotindex_qmltxt02)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_qmltxt02) = value
		End Set
	End Property

	Public Property sakat As String
		Get
			Return ic.StringByIndex(slotindex_sakat)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_sakat) = value
		End Set
	End Property

	''' <summary>
	''' Each call builds a new S10_Slots_tq80 around this object's ic; nothing is kept between
	''' calls.
	''' </summary>
	Public Function Slot() As S10_Slots_tq80
		Return New S10_Slots_tq80(ic)
	End Function
End Class
