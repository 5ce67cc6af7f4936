' Declares five small record classes, tvv4, tvv4t, tvv5, tvv5t and tvzbt, whose properties are all
' String slots. Each record class is paired with an S10_Slots_ class that returns the same slots
' as NormeLor.Slot objects instead of their text. A record class sets its inherited class name in
' its constructor and looks up slot positions by name in Initialize_slotindex. It keeps those
' positions in Shared fields that its properties then use. The paired Slots class keeps the ic it
' is given and reads the record class's Shared indices directly. Initialize_slotindex on the
' record class must therefore run before either view is used.
Imports NormeLor

''' <summary>
''' Holds two text slots, mandt and kvgr4. S10_tvv4t below repeats both and adds spras and bezei.
''' </summary>
Public Class S10_tvv4
	Inherits NormeLor.Any
	Public Sub New()
		MyBase.S10classname = "tvv4"
	End Sub
	''' <summary>
	''' These Shared fields belong to S10_tvv4 alone. S10_tvv4t declares its own slotindex_mandt, so
	''' initializing one class leaves the other class's index at 0.
	''' </summary>
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_kvgr4 As Integer
	''' <summary>
	''' Worked case: if IndexByName gives 1 for "kvgr4", then both kvgr4 here and kvgr4 on
	''' S10_Slots_tvv4 address position 1 from then on, for every instance.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_kvgr4 = ic.IndexByName("kvgr4")
	End Sub
	Public Property mandt() As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property kvgr4() As String
		Get
			Return ic.StringByIndex(slotindex_kvgr4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kvgr4) = value
		End Set
	End Property
	''' <summary>
	''' Each call wraps this instance's ic in a new S10_Slots_tvv4, which reads the same Shared
	''' indices as this class.
	''' </summary>
	Public Function Slot() As S10_Slots_tvv4
		Return New S10_Slots_tvv4(ic)
	End Function
End Class
''' <summary>
''' Slot-level view of a tvv4 record. It returns the NormeLor.Slot at each index rather than its
''' value, taking positions from S10_tvv4's Friend Shared fields, which requires being in the same
''' assembly.
''' </summary>
Public Class S10_Slots_tvv4
	''' <summary>
	''' Public and writable, so whatever object this holds when a property is read is the one
	''' addressed. The constructor only sets its first value.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub
	Public ReadOnly Property mandt() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property kvgr4() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4.slotindex_kvgr4)
		End Get
	End Property
End Class
Public Class S10_tvv4t
	Inherits NormeLor.Any
	Public Sub New()
		MyBase.S10classname = "tvv4t"
	End Sub
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_kvgr4 As Integer
	Friend Shared slotindex_bezei As Integer
	''' <summary>
	''' Four independent lookups. Their order does not matter because each field is set from its own
	''' name.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_kvgr4 = ic.IndexByName("kvgr4")
		slotindex_bezei = ic.IndexByName("bezei")
	End Sub
	Public Property mandt() As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property spras() As String
		Get
			Return ic.StringByIndex(slotindex_spras)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_spras) = value
		End Set
	End Property
	Public Property kvgr4() As String
		Get
			Return ic.StringByIndex(slotindex_kvgr4)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kvgr4) = value
		End Set
	End Property
	Public Property bezei() As String
		Get
			Return ic.StringByIndex(slotindex_bezei)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_bezei) = value
		End Set
	End Property
	Public Function Slot() As S10_Slots_tvv4t
		Return New S10_Slots_tvv4t(ic)
	End Function
End Class
Public Class S10_Slots_tvv4t
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub
	Public ReadOnly Property mandt() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4t.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4t.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property kvgr4() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4t.slotindex_kvgr4)
		End Get
	End Property
	Public ReadOnly Property bezei() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv4t.slotindex_bezei)
		End Get
	End Property
End Class
''' <summary>
''' Same shape as S10_tvv4, with kvgr5 in place of kvgr4. Its indices are again Shared fields of
''' this class only.
''' </summary>
Public Class S10_tvv5
	Inherits NormeLor.Any
	Public Sub New()
		MyBase.S10classname = "tvv5"
	End Sub
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_kvgr5 As Integer
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_kvgr5 = ic.IndexByName("kvgr5")
	End Sub
	Public Property mandt() As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property kvgr5() As String
		Get
			Return ic.StringByIndex(slotindex_kvgr5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kvgr5) = value
		End Set
	End Property
	Public Function Slot() As S10_Slots_tvv5
		Return New S10_Slots_tvv5(ic)
	End Function
End Class
Public Class S10_Slots_tvv5
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub
	Public ReadOnly Property mandt() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property kvgr5() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5.slotindex_kvgr5)
		End Get
	End Property
End Class
Public Class S10_tvv5t
	Inherits NormeLor.Any
	Public Sub New()
		MyBase.S10classname = "tvv5t"
	End Sub
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_kvgr5 As Integer
	Friend Shared slotindex_bezei As Integer
	''' <summary>
	''' Must run before S10_Slots_tvv5t is used, since that class reads these four fields directly.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_kvgr5 = ic.IndexByName("kvgr5")
		slotindex_bezei = ic.IndexByName("bezei")
	End Sub
	Public Property mandt() As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property spras() As String
		Get
			Return ic.StringByIndex(slotindex_spras)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_spras) = value
		End Set
	End Property
	Public Property kvgr5() As String
		Get
			Return ic.StringByIndex(slotindex_kvgr5)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_kvgr5) = value
		End Set
	End Property
	Public Property bezei() As String
		Get
			Return ic.StringByIndex(slotindex_bezei)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_bezei) = value
		End Set
	End Property
	Public Function Slot() As S10_Slots_tvv5t
		Return New S10_Slots_tvv5t(ic)
	End Function
End Class
Public Class S10_Slots_tvv5t
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub
	Public ReadOnly Property mandt() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5t.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5t.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property kvgr5() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5t.slotindex_kvgr5)
		End Get
	End Property
	Public ReadOnly Property bezei() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvv5t.slotindex_bezei)
		End Get
	End Property
End Class
''' <summary>
''' Text-slot record with mandt, spras, zterm and vtext. The constructor sets the class name,
''' Initialize_slotindex fills the Shared indices and the properties use them.
''' </summary>
Public Class S10_tvzbt
	Inherits NormeLor.Any
	Public Sub New()
		MyBase.S10classname = "tvzbt"
	End Sub
	Friend Shared slotindex_mandt As Integer
	Friend Shared slotindex_spras As Integer
	Friend Shared slotindex_zterm As Integer
	Friend Shared slotindex_vtext As Integer
	Public Sub Initialize_slotindex()
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_spras = ic.IndexByName("spras")
		slotindex_zterm = ic.IndexByName("zterm")
		slotindex_vtext = ic.IndexByName("vtext")
	End Sub
	Public Property mandt() As String
		Get
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property
	Public Property spras() As String
		Get
			Return ic.StringByIndex(slotindex_spras)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_spras) = value
		End Set
	End Property
	Public Property zterm() As String
		Get
			Return ic.StringByIndex(slotindex_zterm)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_zterm) = value
		End Set
	End Property
	Public Property vtext() As String
		Get
			Return ic.StringByIndex(slotindex_vtext)
		End Get
		Set(ByVal value As String)
			ic.StringByIndex(slotindex_vtext) = value
		End Set
	End Property
	Public Function Slot() As S10_Slots_tvzbt
		Return New S10_Slots_tvzbt(ic)
	End Function
End Class
''' <summary>
''' Slots view for tvzbt. If S10_tvzbt.Initialize_slotindex has not run, every property here asks
''' SlotByIndex for position 0.
''' </summary>
Public Class S10_Slots_tvzbt
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub
	Public ReadOnly Property mandt() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvzbt.slotindex_mandt)
		End Get
	End Property
	Public ReadOnly Property spras() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvzbt.slotindex_spras)
		End Get
	End Property
	Public ReadOnly Property zterm() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvzbt.slotindex_zterm)
		End Get
	End Property
	Public ReadOnly Property vtext() As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_tvzbt.slotindex_vtext)
		End Get
	End Property
End Class
