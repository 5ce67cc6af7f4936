' Wraps an htmlview object with three string fields: filename, tabid and source. All are read and
' written through ic by shared indexes that Initialize_slotindex must set first. Slot() returns a
' view exposing the corresponding Slot objects.
Imports NormeLor

Public Class S10_htmlview
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "htmlview"
  End Sub

  Friend Shared slotindex_filename As Integer
  Friend Shared slotindex_tabid As Integer
  Friend Shared slotindex_source As Integer

  ''' <summary>
  ''' Overwrites the shared indexes for every instance, using this instance's ic for the name
  ''' lookups.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_filename = ic.IndexByName("filename")
    slotindex_tabid = ic.IndexByName("tabid")
    slotindex_source = ic.IndexByName("source")
  End Sub

  Public Property filename As String
    Get
      Return ic.StringByIndex(slotindex_filename)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_filename) = value
    End Set
  End Property

  Public Property tabid As String
    Get
      Return ic.StringByIndex(slotindex_tabid)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_tabid) = value
    End Set
  End Property

  Public Property source As String
    Get
      Return ic.StringByIndex(slotindex_source)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_source) = value
    End Set
  End Property

  Public Function Slot() As S10_Slots_htmlview
    Return New S10_Slots_htmlview(ic)
  End Function

End Class

''' <summary>
''' Exposes the three htmlview fields as Slot objects over the same ic.
''' </summary>
Public Class S10_Slots_htmlview

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property filename As Slot
    Get
      Return ic.SlotByIndex(S10_htmlview.slotindex_filename)
    End Get
  End Property

  Public ReadOnly Property tabid As Slot
    Get
      Return ic.SlotByIndex(S10_htmlview.slotindex_tabid)
    End Get
  End Property

  Public ReadOnly Property source As Slot
    Get
      Return ic.SlotByIndex(S10_htmlview.slotindex_source)
    End Get
  End Property

End Class
