''' <summary>
''' Typed view of a "knb5" object. The fields mandt, kunnr, bukrs and busab use indices looked up
''' for this class, not the ones of the same names in S10_knb1.
''' </summary>
Public Class S10_knb5
	Inherits NormeLor.Any	
	''' <summary>
	''' The constructor only sets the class name and looks up no indices, so Initialize_slotindex
	''' has to run before any property below reaches its intended field.
	''' </summary>
	Public Sub New()
		S10classname = "knb5"
	End Sub

	''' <summary>
	''' The same rule as in the other classes applies: one call sets the indices for every instance,
	''' and a later call overwrites them for all of them.
	''' </summary>
	Public Sub Initialize_slotindex()
		' Each lookup asks this instance's ic for the index of a field name and stores it in a
		' Shared field, so the knb5 layout of whichever instance makes the call is the one all
		' instances use afterwards.
		slotindex_mandt = ic.IndexByName("mandt")
		slotindex_kunnr = ic.IndexByName("kunnr")
		slotindex_bukrs = ic.IndexByName("bukrs")
		slotindex_maber = ic.IndexByName("maber")
		slotindex_mahna = ic.IndexByName("mahna")
		slotindex_mansp = ic.IndexByName("mansp")
		slotindex_madat = ic.IndexByName("madat")
		slotindex_mahns = ic.IndexByName("mahns")
		slotindex_knrma = ic.IndexByName("knrma")
		slotindex_gmvdt = ic.IndexByName("gmvdt")
		slotindex_busab = ic.IndexByName("busab")
		slotindex_mansp_html = ic.IndexByName("mansp_html")
	End Sub

	''' <summary>
	''' These fields are Shared and Friend so that S10_Slots_knb5 can read the same indices; as
	''' Integers they start at 0, so before initialization every property here reads and writes the
	''' slot at index 0.
	''' </summary>
	Friend Shared slotindex_mandt As Integer
	Property mandt As String
		Get
			' The getter and setter use the same index, so a value written through mandt is the
			' one read back through it.
			Return ic.StringByIndex(slotindex_mandt)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mandt) = value
		End Set
	End Property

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

	Friend Shared slotindex_maber As Integer
	Property maber As String
		Get
			Return ic.StringByIndex(slotindex_maber)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_maber) = value
		End Set
	End Property

	Friend Shared slotindex_mahna As Integer
	Property mahna As String
		Get
			Return ic.StringByIndex(slotindex_mahna)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mahna) = value
		End Set
	End Property

	Friend Shared slotindex_mansp As Integer
	Property mansp As String
		Get
			Return ic.StringByIndex(slotindex_mansp)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mansp) = value
		End Set
	End Property

	Friend Shared slotindex_madat As Integer
	''' <summary>
	''' madat and gmvdt are the DateTime fields of this class and go through DateByIndex, not
	''' StringByIndex.
	''' </summary>
	Property madat As DateTime
		Get
			Return ic.DateByIndex(slotindex_madat)
		End Get
		Set(value As DateTime)
			ic.DateByIndex(slotindex_madat) = value
		End Set
	End Property

	Friend Shared slotindex_mahns As Integer
	Property mahns As String
		Get
			Return ic.StringByIndex(slotindex_mahns)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mahns) = value
		End Set
	End Property

	Friend Shared slotindex_knrma As Integer
	Property knrma As String
		Get
			Return ic.StringByIndex(slotindex_knrma)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_knrma) = value
		End Set
	End Property

	Friend Shared slotindex_gmvdt As Integer
	Property gmvdt As DateTime
		Get
			Return ic.DateByIndex(slotindex_gmvdt)
		End Get
		Set(value As DateTime)
			ic.DateByIndex(slotindex_gmvdt) = value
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

	Friend Shared slotindex_mansp_html As Integer
	''' <summary>
	''' mansp_html is looked up and stored under its own index, and no code in this class copies it
	''' from mansp or derives it from mansp.
	''' </summary>
	Property mansp_html As String
		Get
			Return ic.StringByIndex(slotindex_mansp_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mansp_html) = value
		End Set
	End Property

	''' <summary>
	''' Each call builds a new S10_Slots_knb5 around this instance's ic; its properties read the
	''' Shared indices on every access, so a wrapper made before Initialize_slotindex picks up the
	''' indices once that call has run.
	''' </summary>
	Public Function Slot() As S10_Slots_knb5
		Return New S10_Slots_knb5(ic)
	End Function
End Class

''' <summary>
''' Slot-level view of S10_knb5. It is valid only after S10_knb5.Initialize_slotindex has run;
''' before that, every accessor uses index 0.
''' </summary>
Public Class S10_Slots_knb5
	''' <summary>
	''' The field is public and every property reads it at access time, so reassigning it points all
	''' accessors at the new object.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	Public Sub New(ByVal myic As NormeLor.SmaragdObject)
		ic = myic
	End Sub

	ReadOnly Property mandt As NormeLor.Slot
		Get
			' Each property returns the Slot at the index rather than the field's value, and uses
			' the index stored in S10_knb5 rather than one of its own.
			Return ic.SlotByIndex(S10_knb5.slotindex_mandt)
		End Get
	End Property

	ReadOnly Property kunnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_kunnr)
		End Get
	End Property

	ReadOnly Property bukrs As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_bukrs)
		End Get
	End Property

	ReadOnly Property maber As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_maber)
		End Get
	End Property

	ReadOnly Property mahna As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_mahna)
		End Get
	End Property

	ReadOnly Property mansp As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_mansp)
		End Get
	End Property

	ReadOnly Property madat As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_madat)
		End Get
	End Property

	ReadOnly Property mahns As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_mahns)
		End Get
	End Property

	ReadOnly Property knrma As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_knrma)
		End Get
	End Property

	ReadOnly Property gmvdt As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_gmvdt)
		End Get
	End Property

	ReadOnly Property busab As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_knb5.slotindex_busab)
		End Get
	End Property

	ReadOnly Property mansp_html As NormeLor.Slot
		Get
			' As with the others, if Initialize_slotindex has not run, this returns the same Slot
			' as mandt, since both indices are still 0.
			Return ic.SlotByIndex(S10_knb5.slotindex_mansp_html)
		End Get
	End Property
End Class
