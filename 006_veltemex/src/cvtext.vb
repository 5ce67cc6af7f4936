' Exposes five text fields reached through ic in two ways: S10_cvtext reads and writes their
' string values, and S10_Slots_cvtext, obtained from Slot(), returns the Slot entries themselves.
' Both use the Shared slot numbers that S10_cvtext.Initialize_slotindex fills, so that method must
' run before either class is used; until then every number is 0.
Imports NormeLor

Public Class S10_cvtext : Inherits Any

  Public Sub New()

    S10classname = "cvtext"
  End Sub

  Friend Shared slotindex_tdid As Integer
  Friend Shared slotindex_tdtitle As Integer
  Friend Shared slotindex_tdtext As Integer
  Friend Shared slotindex_tdlanguage As Integer
  Friend Shared slotindex_oldtext As Integer

  ''' <summary>
  ''' A single call here also serves S10_Slots_cvtext, because that class reads these same Shared
  ''' numbers rather than resolving names itself.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_tdid = ic.IndexByName("tdid")
    slotindex_tdtitle = ic.IndexByName("tdtitle")
    slotindex_tdtext = ic.IndexByName("tdtext")
    slotindex_tdlanguage = ic.IndexByName("tdlanguage")
    slotindex_oldtext = ic.IndexByName("oldtext")
  End Sub

  Public Property tdid As String
    Get
      Return ic.StringByIndex(slotindex_tdid)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tdid) = value
    End Set
  End Property

  Public Property tdtitle As String
    Get
      Return ic.StringByIndex(slotindex_tdtitle)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tdtitle) = value
    End Set
  End Property

  Public Property tdtext As String
    Get
      Return ic.StringByIndex(slotindex_tdtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tdtext) = value
    End Set
  End Property

  Public Property tdlanguage As String
    Get
      Return ic.StringByIndex(slotindex_tdlanguage)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tdlanguage) = value
    End Set
  End Property

  Public Property oldtext As String
    Get
      Return ic.StringByIndex(slotindex_oldtext)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_oldtext) = value
    End Set
  End Property

  ''' <summary>
  ''' The wrapper receives this object's ic and looks slots up on it each time one of its properties
  ''' is read.
  ''' </summary>
  Public Function Slot() As S10_Slots_cvtext
    Return New S10_Slots_cvtext(ic)
  End Function

End Class

Public Class S10_Slots_cvtext
  ''' <summary>
  ''' This field is public and writable, so reassigning it after construction points every later
  ''' slot lookup at another object.
  ''' </summary>
  Public ic As SmaragdObject

  Public Sub New(ByVal myic As SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property tdid() As Slot
    Get
      ' It reads the Friend Shared number from S10_cvtext, so both classes must be compiled into
      ' the same assembly.
      Return ic.SlotByIndex(S10_cvtext.slotindex_tdid)
    End Get
  End Property

  Public ReadOnly Property tdtitle() As Slot
    Get
      Return ic.SlotByIndex(S10_cvtext.slotindex_tdtitle)
    End Get
  End Property

  Public ReadOnly Property tdtext() As Slot
    Get
      Return ic.SlotByIndex(S10_cvtext.slotindex_tdtext)
    End Get
  End Property

  Public ReadOnly Property tdlanguage() As Slot
    Get
      Return ic.SlotByIndex(S10_cvtext.slotindex_tdlanguage)
    End Get
  End Property

  Public ReadOnly Property oldtext() As Slot
    Get
      Return ic.SlotByIndex(S10_cvtext.slotindex_oldtext)
    End Get
  End Property

End Class
