' Offers four string fields reached through ic by slot number: S10_dd07v reads and writes their
' values, and S10_Slots_dd07v returns their Slot entries. Both depend on
' S10_dd07v.Initialize_slotindex having filled the Shared numbers first.
Imports NormeLor

Public Class S10_dd07v : Inherits Any

  Public Sub New()

    S10classname = "dd07v"
  End Sub

  Friend Shared slotindex_domname As Integer
  ''' <summary>
  ''' This is independent of S10_dd04t.slotindex_ddlanguage despite the same slot name, because each
  ''' class resolves and stores its own number.
  ''' </summary>
  Friend Shared slotindex_ddlanguage As Integer
  Friend Shared slotindex_domvalue_l As Integer
  Friend Shared slotindex_ddtext As Integer

  Public Sub Initialize_slotindex()
    slotindex_domname = ic.IndexByName("domname")
    slotindex_ddlanguage = ic.IndexByName("ddlanguage")
    slotindex_domvalue_l = ic.IndexByName("domvalue_l")
    slotindex_ddtext = ic.IndexByName("ddtext")
  End Sub

  Public Property domname As String
    Get
      Return ic.StringByIndex(slotindex_domname)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_domname) = value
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

  Public Property domvalue_l As String
    Get
      Return ic.StringByIndex(slotindex_domvalue_l)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_domvalue_l) = value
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

  ''' <summary>
  ''' Each call builds a fresh wrapper around the current ic.
  ''' </summary>
  Public Function Slot() As S10_Slots_dd07v
    Return New S10_Slots_dd07v(ic)
  End Function

End Class

Public Class S10_Slots_dd07v
  Public ic As SmaragdObject

  Public Sub New(ByVal myic As SmaragdObject)
    ' The wrapper keeps no values of its own and follows whatever ic holds when a property is
    ' read.
    ic = myic
  End Sub

  Public ReadOnly Property domname() As Slot
    Get
      Return ic.SlotByIndex(S10_dd07v.slotindex_domname)
    End Get
  End Property

  Public ReadOnly Property ddlanguage() As Slot
    Get
      Return ic.SlotByIndex(S10_dd07v.slotindex_ddlanguage)
    End Get
  End Property

  Public ReadOnly Property domvalue_l() As Slot
    Get
      Return ic.SlotByIndex(S10_dd07v.slotindex_domvalue_l)
    End Get
  End Property

  Public ReadOnly Property ddtext() As Slot
    Get
      Return ic.SlotByIndex(S10_dd07v.slotindex_ddtext)
    End Get
  End Property

End Class
