''' <summary>
''' Gives typed, named access to the slots of the inherited ic object for the knb1 record kind, in
''' the same way as the kna1 classes. Initialize_slotindex resolves each slot name to an index kept
''' in a Shared field, and the properties read and write ic by those indices. Slot() wraps ic in
''' S10_Slots_knb1 to return the slot objects themselves. Its indices are separate from those of
''' S10_kna1, so both classes need their own Initialize_slotindex call.
''' </summary>
Public Class S10_knb1
	Inherits NormeLor.Any	
	Public Sub New()
		S10classname = "knb1"
	End Sub

	''' <summary>
	''' Must run before any property of this class or of S10_Slots_knb1 is used, because until then
	''' every index field holds 0. One call on any instance sets the indices for all knb1 instances.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_kunnr = ic.IndexByName("kunnr")
		slotindex_bukrs = ic.IndexByName("bukrs")
		slotindex_pernr = ic.IndexByName("pernr")
		slotindex_erdat = ic.IndexByName("erdat")
		slotindex_ernam = ic.IndexByName("ernam")
		slotindex_sperr = ic.IndexByName("sperr")
		slotindex_busab = ic.IndexByName("busab")
		slotindex_begru = ic.IndexByName("begru")
		slotindex_zterm = ic.IndexByName("zterm")
		slotindex_eikto = ic.IndexByName("eikto")
		slotindex_zsabe = ic.IndexByName("zsabe")
		slotindex_kverm = ic.IndexByName("kverm")
		slotindex_zterm_vtext_html = ic.IndexByName("zterm_vtext_html")
	End Sub

	Friend Shared slotindex_mandt As Integer
	Property mandt As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property

	''' <summary>
	''' Distinct from S10_kna1.slotindex_kunnr because it is looked up against a knb1 object. The
	''' same slot name can therefore resolve to a different position here.
	''' </summary>
	Friend Shared slotindex_kunnr As Integer
	Property kunnr As String
		Get
			Return ic.StringByIndex(slotindex_kunnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kunnr) = value
		End Set
	End Property

	Friend Shared slotindex_bukrs As Integer
	Property bukrs As String
		Get
			Return ic.StringByIndex(slotindex_bukrs)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_bukrs) = value
		End Set
	End Property

	Friend Shared slotindex_pernr As Integer
	Property pernr As String
		Get
			Return ic.StringByIndex(slotindex_pernr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_pernr) = value
		End Set
	End Property

	Friend Shared slotindex_erdat As Integer
	''' <summary>
	''' The only DateTime slot in either class, read and written through DateByIndex. DateTime is a
	''' value type, so assigning Nothing from VB stores DateTime.MinValue rather than an empty
	''' value.
	''' </summary>
	Property erdat As DateTime
		Get
			Return ic.DateByIndex(slotindex_erdat)
		End Get
		Set(value As DateTime)
			ic.DateByIndex(slotindex_erdat) = value
		End Set
	End Property

	Friend Shared slotindex_ernam As Integer
	Property ernam As String
		Get
			Return ic.StringByIndex(slotindex_ernam)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_ernam) = value
		End Set
	End Property

	Friend Shared slotindex_sperr As Integer
	Property sperr As String
		Get
			Return ic.StringByIndex(slotindex_sperr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_sperr) = value
		End Set
	End Property

	Friend Shared slotindex_busab As Integer
	Property busab As String
		Get
			Return ic.StringByIndex(slotindex_busab)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_busab) = value
		End Set
	End Property

	Friend Shared slotindex_begru As Integer
	Property begru As String
		Get
			Return ic.StringByIndex(slotindex_begru)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_begru) = value
		End Set
	End Property

	Friend Shared slotindex_zterm As Integer
	Property zterm As String
		Get
			Return ic.StringByIndex(slotindex_zterm)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_zterm) = value
		End Set
	End Property

	Friend Shared slotindex_eikto As Integer
	Property eikto As String
		Get
			Return ic.StringByIndex(slotindex_eikto)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_eikto) = value
		End Set
	End Property

	Friend Shared slotindex_zsabe As Integer
	Property zsabe As String
		Get
			Return ic.StringByIndex(slotindex_zsabe)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_zsabe) = value
		End Set
	End Property

	Friend Shared slotindex_kverm As Integer
	Property kverm As String
		Get
			Return ic.StringByIndex(slotindex_kverm)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kverm) = value
		End Set
	End Property

	Friend Shared slotindex_zterm_vtext_html As Integer
	''' <summary>
	''' A separate slot from zterm, and setting zterm does not touch it.
	''' </summary>
	Property zterm_vtext_html As String
		Get
			Return ic.StringByIndex(slotindex_zterm_vtext_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_zterm_vtext_html) = value
		End Set
	End Property

	''' <summary>
	''' Each call creates a new wrapper over the current ic. The wrapper relies on the Shared
	''' indices of this class, not those of S10_kna1.
	''' </summary>
	Public Function Slot() As S10_Slots_knb1
		Return New S10_Slots_knb1(ic)
	End Function
End Class

''' <summary>
''' Returns the NormeLor.Slot for each knb1 slot and reads S10_knb1's Shared indices at every
''' access. It therefore matches whatever Initialize_slotindex last resolved.
''' </summary>
Public Class S10_Slots_knb1
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub

	ReadOnly Property mandt As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_mandt)
		End Get
	End Property

	ReadOnly Property kunnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_kunnr)
		End Get
	End Property

	ReadOnly Property bukrs As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_bukrs)
		End Get
	End Property

	ReadOnly Property pernr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_pernr)
		End Get
	End Property

	''' <summary>
	''' Returns the slot itself, whose type is not narrowed to dates here, unlike S10_knb1.erdat.
	''' </summary>
	ReadOnly Property erdat As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_erdat)
		End Get
	End Property

	ReadOnly Property ernam As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_ernam)
		End Get
	End Property

	ReadOnly Property sperr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_sperr)
		End Get
	End Property

	ReadOnly Property busab As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_busab)
		End Get
	End Property

	ReadOnly Property begru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_begru)
		End Get
	End Property

	ReadOnly Property zterm As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_zterm)
		End Get
	End Property

	ReadOnly Property eikto As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_eikto)
		End Get
	End Property

	ReadOnly Property zsabe As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_zsabe)
		End Get
	End Property

	ReadOnly Property kverm As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_kverm)
		End Get
	End Property

	ReadOnly Property zterm_vtext_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb1.slotindex_zterm_vtext_html)
		End Get
	End Property
End Class
