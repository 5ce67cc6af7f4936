' Exposes nine string fields reached through ic by slot number, both as values through S10_dd04t
' and as Slot entries through S10_Slots_dd04t. S10_dd04t.Initialize_slotindex resolves each name
' to a number with IndexByName and stores it in a Shared field. Every property of both classes
' then uses that number, so the method must run first; until it does, each number is 0. Slot()
' moves from the value view to the slot view on the same ic.
Imports NormeLor

Public Class S10_dd04t : Inherits Any

  Public Sub New()

    S10classname = "dd04t"
  End Sub

  ''' <summary>
  ''' These fields are read directly by S10_Slots_dd04t, so narrowing their access below Friend
  ''' would break that class.
  ''' </summary>
  Friend Shared slotindex_rollname As Integer
  Friend Shared slotindex_ddlanguage As Integer
  Friend Shared slotindex_as4local As Integer
  Friend Shared slotindex_as4vers As Integer
  Friend Shared slotindex_ddtext As Integer
  Friend Shared slotindex_reptext As Integer
  Friend Shared slotindex_scrtext_s As Integer
  Friend Shared slotindex_scrtext_m As Integer
  Friend Shared slotindex_scrtext_l As Integer

  ''' <summary>
  ''' Each name resolves independently, and a name missing from ic affects only its own field.
  ''' Whatever IndexByName returns for it is stored without any check here.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_rollname = ic.IndexByName("rollname")
    slotindex_ddlanguage = ic.IndexByName("ddlanguage")
    slotindex_as4local = ic.IndexByName("as4local")
    slotindex_as4vers = ic.IndexByName("as4vers")
    slotindex_ddtext = ic.IndexByName("ddtext")
    slotindex_reptext = ic.IndexByName("reptext")
    slotindex_scrtext_s = ic.IndexByName("scrtext_s")
    slotindex_scrtext_m = ic.IndexByName("scrtext_m")
    slotindex_scrtext_l = ic.IndexByName("scrtext_l")
  End Sub

  Public Property rollname As String
    Get
      Return ic.StringByIndex(slotindex_rollname)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_rollname) = value
    End Set
  End Property

  Public Property ddlanguage As String
    Get
      Return ic.StringByIndex(slotindex_ddlanguage)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ddlanguage) = value
    End Set
  End Property

  Public Property as4local As String
    Get
      Return ic.StringByIndex(slotindex_as4local)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_as4local) = value
    End Set
  End Property

  Public Property as4vers As String
    Get
      Return ic.StringByIndex(slotindex_as4vers)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_as4vers) = value
    End Set
  End Property

  Public Property ddtext As String
    Get
      Return ic.StringByIndex(slotindex_ddtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_ddtext) = value
    End Set
  End Property

  Public Property reptext As String
    Get
      Return ic.StringByIndex(slotindex_reptext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_reptext) = value
    End Set
  End Property

  ''' <summary>
  ''' This is the first of three parallel properties that differ only in the _s, _m and _l suffix of
  ''' their slot names. Each has its own number, and nothing in this class ties their values
  ''' together.
  ''' </summary>
  Public Property scrtext_s As String
    Get
      Return ic.StringByIndex(slotindex_scrtext_s)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_scrtext_s) = value
    End Set
  End Property

  Public Property scrtext_m As String
    Get
      Return ic.StringByIndex(slotindex_scrtext_m)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_scrtext_m) = value
    End Set
  End Property

  Public Property scrtext_l As String
    Get
      Return ic.StringByIndex(slotindex_scrtext_l)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_scrtext_l) = value
    End Set
  End Property

  ''' <summary>
  ''' The wrapper is new on every call but is built on the same ic, so it sees what the string
  ''' properties wrote.
  ''' </summary>
  Public Function Slot() As S10_Slots_dd04t
    Return New S10_Slots_dd04t(ic)
  End Function

End Class

Public Class S10_Slots_dd04t
  Public ic As SmaragdObject

  ''' <summary>
  ''' The object is stored as given with no check. A wrapper built on Nothing constructs without
  ''' error and throws NullReferenceException on its first property read.
  ''' </summary>
  Public Sub New(ByVal myic As SmaragdObject)
    ic = myic
  End Sub

  ''' <summary>
  ''' It returns the Slot entry for rollname instead of its string value, for callers that need the
  ''' slot itself rather than its content.
  ''' </summary>
  Public ReadOnly Property rollname() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_rollname)
    End Get
  End Property

  Public ReadOnly Property ddlanguage() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_ddlanguage)
    End Get
  End Property

  Public ReadOnly Property as4local() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_as4local)
    End Get
  End Property

  Public ReadOnly Property as4vers() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_as4vers)
    End Get
  End Property

  Public ReadOnly Property ddtext() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_ddtext)
    End Get
  End Property

  Public ReadOnly Property reptext() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_reptext)
    End Get
  End Property

  Public ReadOnly Property scrtext_s() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_scrtext_s)
    End Get
  End Property

  Public ReadOnly Property scrtext_m() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_scrtext_m)
    End Get
  End Property

  Public ReadOnly Property scrtext_l() As Slot
    Get
      Return ic.SlotByIndex(S10_dd04t.slotindex_scrtext_l)
    End Get
  End Property

End Class
