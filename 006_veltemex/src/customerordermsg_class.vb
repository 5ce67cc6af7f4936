' Typed access to a message object with three string slots. Initialize_slotindex turns each slot
' name into a position through ic.IndexByName and stores it in a Shared field, so it must run
' before the properties read or write strings at those positions. Slot() wraps the same ic for
' handle-level access.
Imports NormeLor

Public Class S10_customerordermsg
	Inherits NormeLor.Any

    Public Sub New()
        S10classname = "customerordermsg"
    End Sub
	''' <summary>
	''' These fields are Shared, so one set of positions serves every instance. Before
	''' Initialize_slotindex runs, each holds the Integer default 0, and all three properties would
	''' use position 0.
	''' </summary>
	Friend Shared slotindex_anzeigepos As Integer
	Friend Shared slotindex_ausgabetext As Integer
	Friend Shared slotindex_feld As Integer

	Public Sub Initialize_slotindex()
		slotindex_anzeigepos = ic.IndexByName("anzeigepos")
		slotindex_ausgabetext = ic.IndexByName("ausgabetext")
		slotindex_feld = ic.IndexByName("feld")
	End Sub

	Public Property anzeigepos() As String
		Get
			Return ic.StringByIndex(slotindex_anzeigepos)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_anzeigepos) = value
		End Set
	End Property

	Public Property ausgabetext() As String
		Get
			Return ic.StringByIndex(slotindex_ausgabetext)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_ausgabetext) = value
		End Set
	End Property

	Public Property feld() As String
		Get
			Return ic.StringByIndex(slotindex_feld)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_feld) = value
		End Set
	End Property

	''' <summary>
	''' Builds a new wrapper on each call, bound to this object's ic.
	''' </summary>
	Public Function Slot() As S10_Slots_customerordermsg
		Return New S10_Slots_customerordermsg(ic)
	End Function

End Class

Public Class S10_Slots_customerordermsg
	Public ic As NormeLor.SmaragdObject
	Public Sub New(myic As SmaragdObject)
		ic = myic
	End Sub
	ReadOnly Property anzeigepos As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerordermsg.slotindex_anzeigepos)
		End Get
	End Property
	ReadOnly Property ausgabetext As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerordermsg.slotindex_ausgabetext)
		End Get
	End Property
	ReadOnly Property feld As NormeLor.Slot
		Get
			Return ic.SlotByIndex(S10_customerordermsg.slotindex_feld)
		End Get
	End Property
End Class
