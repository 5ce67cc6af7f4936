' Wraps a dropdownitem object with two string fields, keyfield and textfield, read and written
' through ic. Slot() gives their Slot objects, and Initialize_slotindex has to set the shared
' indexes first.
Imports NormeLor

Public Class S10_dropdownitem
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "dropdownitem"
  End Sub

  ''' <summary>
  ''' Shared by every instance and read by S10_Slots_dropdownitem. Both stay 0 until
  ''' Initialize_slotindex runs.
  ''' </summary>
  Friend Shared slotindex_keyfield As Integer
  Friend Shared slotindex_textfield As Integer

  Public Sub Initialize_slotindex()
    slotindex_keyfield = ic.IndexByName("keyfield")
    slotindex_textfield = ic.IndexByName("textfield")
  End Sub

  Public Property keyfield As String
    Get
      Return ic.StringByIndex(slotindex_keyfield)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_keyfield) = value
    End Set
  End Property

  Public Property textfield As String
    Get
      Return ic.StringByIndex(slotindex_textfield)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_textfield) = value
    End Set
  End Property

  Public Function Slot() As S10_Slots_dropdownitem
    Return New S10_Slots_dropdownitem(ic)
  End Function

End Class

Public Class S10_Slots_dropdownitem

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property keyfield As Slot
    Get
      Return ic.SlotByIndex(S10_dropdownitem.slotindex_keyfield)
    End Get
  End Property

  Public ReadOnly Property textfield As Slot
    Get
      Return ic.SlotByIndex(S10_dropdownitem.slotindex_textfield)
    End Get
  End Property

End Class
