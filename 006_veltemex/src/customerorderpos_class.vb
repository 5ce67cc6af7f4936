' Typed access to one order-position object held in ic. Initialize_slotindex resolves each slot
' name into a position with ic.IndexByName and keeps it in a Shared field. Both the properties
' here and S10_Slots_customerorderpos read those fields, so Initialize_slotindex has to be called
' before either is used. Most properties move strings through StringByIndex. added and cancelled
' use BooleanByIndex, addon uses ObjectByIndex, and materialsearch uses FolderByIndex. Slot()
' hands the same ic to S10_Slots_customerorderpos, which returns Slot handles for these names
' instead of values.
Imports NormeLor

Public Class S10_customerorderpos
	Inherits NormeLor.Any

    ''' <summary>
    ''' Sets S10classname, which is not declared in this class, to name the class. Slot positions
    ''' are not resolved here; that is left to Initialize_slotindex.
    ''' </summary>
    Public Sub New()
        S10classname = "customerorderpos"
    End Sub
	''' <summary>
	''' Friend and Shared: one value per name for the whole assembly, shared by every instance and
	''' read directly by S10_Slots_customerorderpos. Until Initialize_slotindex runs, each is 0, so
	''' all properties would resolve to position 0.
	''' </summary>
	Friend Shared slotindex_posnr As Integer
	Friend Shared slotindex_mabnr As Integer
	Friend Shared slotindex_kwmeng As Integer
	Friend Shared slotindex_vrkme As Integer
	Friend Shared slotindex_arktx As Integer
	Friend Shared slotindex_netwr As Integer
	Friend Shared slotindex_kbetr As Integer
	Friend Shared slotindex_waerk As Integer
	Friend Shared slotindex_etdat As Integer
	Friend Shared slotindex_delbutton As Integer
	Friend Shared slotindex_cancelbutton As Integer
	Friend Shared slotindex_kwmeng_merge As Integer
	Friend Shared slotindex_awahr As Integer
	Friend Shared slotindex_abgru As Integer
	Friend Shared slotindex_abgru_html As Integer
	Friend Shared slotindex_added As Integer
	Friend Shared slotindex_cancelled As Integer
	Friend Shared slotindex_addon As Integer
	Friend Shared slotindex_materialsearch As Integer

	''' <summary>
	''' Each call overwrites every Shared position with what this instance's ic reports. If objects
	''' disagreed on layout, the last caller would decide the positions that every instance uses.
	''' The order of the assignments doesn't matter, since each depends only on its own name.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_posnr = ic.IndexByName("posnr")
		slotindex_mabnr = ic.IndexByName("mabnr")
		slotindex_kwmeng = ic.IndexByName("kwmeng")
		slotindex_vrkme = ic.IndexByName("vrkme")
		slotindex_arktx = ic.IndexByName("arktx")
		slotindex_netwr = ic.IndexByName("netwr")
		slotindex_kbetr = ic.IndexByName("kbetr")
		slotindex_waerk = ic.IndexByName("waerk")
		slotindex_etdat = ic.IndexByName("etdat")
		slotindex_delbutton = ic.IndexByName("delbutton")
		slotindex_cancelbutton = ic.IndexByName("cancelbutton")
		slotindex_kwmeng_merge = ic.IndexByName("kwmeng_merge")
		slotindex_awahr = ic.IndexByName("awahr")
		slotindex_abgru = ic.IndexByName("abgru")
		slotindex_abgru_html = ic.IndexByName("abgru_html")
		slotindex_added = ic.IndexByName("added")
		slotindex_cancelled = ic.IndexByName("cancelled")
		slotindex_addon = ic.IndexByName("addon")
		slotindex_materialsearch = ic.IndexByName("materialsearch")
	End Sub

	''' <summary>
	''' The String properties pass values straight through in both directions, with no trimming or
	''' conversion in this class. For example, setting kwmeng to "3" hands the string "3" to
	''' StringByIndex as is, and netwr and kbetr are handled as strings too.
	''' </summary>
	Public Property posnr() As String
		Get
			Return ic.StringByIndex(slotindex_posnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_posnr) = value
		End Set
	End Property

	Public Property mabnr() As String
		Get
			Return ic.StringByIndex(slotindex_mabnr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_mabnr) = value
		End Set
	End Property

	Public Property kwmeng() As String
		Get
			Return ic.StringByIndex(slotindex_kwmeng)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kwmeng) = value
		End Set
	End Property

	Public Property vrkme() As String
		Get
			Return ic.StringByIndex(slotindex_vrkme)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_vrkme) = value
		End Set
	End Property

	Public Property arktx() As String
		Get
			Return ic.StringByIndex(slotindex_arktx)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_arktx) = value
		End Set
	End Property

	Public Property netwr() As String
		Get
			Return ic.StringByIndex(slotindex_netwr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_netwr) = value
		End Set
	End Property

	Public Property kbetr() As String
		Get
			Return ic.StringByIndex(slotindex_kbetr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kbetr) = value
		End Set
	End Property

	Public Property waerk() As String
		Get
			Return ic.StringByIndex(slotindex_waerk)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_waerk) = value
		End Set
	End Property

	Public Property etdat() As String
		Get
			Return ic.StringByIndex(slotindex_etdat)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_etdat) = value
		End Set
	End Property

	Public Property delbutton() As String
		Get
			Return ic.StringByIndex(slotindex_delbutton)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_delbutton) = value
		End Set
	End Property

	Public Property cancelbutton() As String
		Get
			Return ic.StringByIndex(slotindex_cancelbutton)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_cancelbutton) = value
		End Set
	End Property

	Public Property kwmeng_merge() As String
		Get
			Return ic.StringByIndex(slotindex_kwmeng_merge)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_kwmeng_merge) = value
		End Set
	End Property

	Public Property awahr() As String
		Get
			Return ic.StringByIndex(slotindex_awahr)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_awahr) = value
		End Set
	End Property

	Public Property abgru() As String
		Get
			Return ic.StringByIndex(slotindex_abgru)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_abgru) = value
		End Set
	End Property

	Public Property abgru_html() As String
		Get
			Return ic.StringByIndex(slotindex_abgru_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_abgru_html) = value
		End Set
	End Property

	''' <summary>
	''' added and cancelled are Booleans and go through BooleanByIndex instead of StringByIndex. Any
	''' conversion happens inside that call, not in this class.
	''' </summary>
	Public Property added() As Boolean
		Get
			Return ic.BooleanByIndex(slotindex_added)
		End Get
		Set(value As Boolean)
			ic.BooleanByIndex(slotindex_added) = value
		End Set
	End Property

	Public Property cancelled() As Boolean
		Get
			Return ic.BooleanByIndex(slotindex_cancelled)
		End Get
		Set(value As Boolean)
			ic.BooleanByIndex(slotindex_cancelled) = value
		End Set
	End Property

	''' <summary>
	''' addon accepts and returns any NormeLor.Any through ObjectByIndex. A caller must cast the
	''' result to reach members of a more specific type.
	''' </summary>
	Public Property addon() As NormeLor.Any
		Get
			Return ic.ObjectByIndex(slotindex_addon)
		End Get
		Set(value As NormeLor.Any)
			ic.ObjectByIndex(slotindex_addon) = value
		End Set
	End Property

	''' <summary>
	''' ReadOnly: the Folder itself can't be replaced through this property. Callers can only use
	''' the object that FolderByIndex returns.
	''' </summary>
	Public ReadOnly Property materialsearch() As NormeLor.Folder
		Get
			Return ic.FolderByIndex(slotindex_materialsearch)
		End Get
	End Property

	''' <summary>
	''' Builds a new S10_Slots_customerorderpos on each call, bound to this object's ic. It relies
	''' on the same Shared positions, so Initialize_slotindex must have run for it as well.
	''' </summary>
	Public Function Slot() As S10_Slots_customerorderpos
		Return New S10_Slots_customerorderpos(ic)
	End Function

End Class

''' <summary>
''' Exposes the same names as S10_customerorderpos but returns a Slot handle for each one. Each
''' property reads the Shared index at call time, and nothing is cached.
''' </summary>
Public Class S10_Slots_customerorderpos
	''' <summary>
	''' Public and reassignable: a different SmaragdObject here changes what every property below
	''' resolves against.
	''' </summary>
	Public ic As NormeLor.SmaragdObject
	Public Sub New(myic As SmaragdObject)
		ic = myic
	End Sub
	ReadOnly Property posnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_posnr)
		End Get
	End Property
	ReadOnly Property mabnr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_mabnr)
		End Get
	End Property
	ReadOnly Property kwmeng As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_kwmeng)
		End Get
	End Property
	ReadOnly Property vrkme As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_vrkme)
		End Get
	End Property
	ReadOnly Property arktx As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_arktx)
		End Get
	End Property
	ReadOnly Property netwr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_netwr)
		End Get
	End Property
	ReadOnly Property kbetr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_kbetr)
		End Get
	End Property
	ReadOnly Property waerk As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_waerk)
		End Get
	End Property
	ReadOnly Property etdat As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_etdat)
		End Get
	End Property
	ReadOnly Property delbutton As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_delbutton)
		End Get
	End Property
	ReadOnly Property cancelbutton As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_cancelbutton)
		End Get
	End Property
	ReadOnly Property kwmeng_merge As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_kwmeng_merge)
		End Get
	End Property
	ReadOnly Property awahr As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_awahr)
		End Get
	End Property
	ReadOnly Property abgru As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_abgru)
		End Get
	End Property
	ReadOnly Property abgru_html As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_abgru_html)
		End Get
	End Property
	''' <summary>
	''' added, cancelled, addon and materialsearch come back here as plain Slot handles, even though
	''' the typed class reads them as Boolean, object and Folder.
	''' </summary>
	ReadOnly Property added As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_added)
		End Get
	End Property
	ReadOnly Property cancelled As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_cancelled)
		End Get
	End Property
	ReadOnly Property addon As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_addon)
		End Get
	End Property
	ReadOnly Property materialsearch As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerorderpos.slotindex_materialsearch)
		End Get
	End Property
End Class
