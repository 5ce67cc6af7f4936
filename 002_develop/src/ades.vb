' Gives typed access to the fields of an ades object held in ic. S10_ades turns each field into a
' String, Integer or Boolean property, and S10_Slots_ades, returned by Slot(), hands out the Slot
' objects for the same fields. Both classes find a field by a numeric index kept in shared fields.
' Initialize_slotindex must therefore run once, looking each index up by name, before any property
' is used. Every instance uses the same indexes, so all ades objects are assumed to share one slot
' layout.
Imports NormeLor

Public Class S10_ades
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "ades"
  End Sub

  ''' <summary>
  ''' Slot positions are resolved once by name and reused on every access. They are Friend so that
  ''' S10_Slots_ades can read them. Until Initialize_slotindex runs, each holds 0, the Integer
  ''' default, so every property would address the same index.
  ''' </summary>
  Friend Shared slotindex_name As Integer
  Friend Shared slotindex_type As Integer
  Friend Shared slotindex_contentclass As Integer
  Friend Shared slotindex_dbcolname As Integer
  Friend Shared slotindex_label As Integer
  Friend Shared slotindex_heading As Integer
  Friend Shared slotindex_maxsize As Integer
  Friend Shared slotindex_uppercase As Integer
  Friend Shared slotindex_lowercase As Integer

  ''' <summary>
  ''' Fills all nine indexes from this instance's ic. The fields are shared, so a later call from
  ''' another instance overwrites them for every instance.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_name = ic.IndexByName("name")
    slotindex_type = ic.IndexByName("type")
    slotindex_contentclass = ic.IndexByName("contentclass")
    slotindex_dbcolname = ic.IndexByName("dbcolname")
    slotindex_label = ic.IndexByName("label")
    slotindex_heading = ic.IndexByName("heading")
    slotindex_maxsize = ic.IndexByName("maxsize")
    slotindex_uppercase = ic.IndexByName("uppercase")
    slotindex_lowercase = ic.IndexByName("lowercase")
  End Sub

  ''' <summary>
  ''' Each property reads and writes straight through ic at its index. Nothing is cached here, so a
  ''' value written through a property is what the next read returns.
  ''' </summary>
  Public Property name As String
    Get
      Return ic.StringByIndex(slotindex_name)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_name) = value
    End Set
  End Property

  Public Property type As String
    Get
      Return ic.StringByIndex(slotindex_type)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_type) = value
    End Set
  End Property

  Public Property contentclass As String
    Get
      Return ic.StringByIndex(slotindex_contentclass)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_contentclass) = value
    End Set
  End Property

  Public Property dbcolname As String
    Get
      Return ic.StringByIndex(slotindex_dbcolname)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_dbcolname) = value
    End Set
  End Property

  Public Property label As String
    Get
      Return ic.StringByIndex(slotindex_label)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_label) = value
    End Set
  End Property

  Public Property heading As String
    Get
      Return ic.StringByIndex(slotindex_heading)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_heading) = value
    End Set
  End Property

  ''' <summary>
  ''' maxsize and the two flags below use the Integer and Boolean accessors rather than the String
  ''' one, so the accessor used here must match the kind of value held in that slot.
  ''' </summary>
  Public Property maxsize As Integer
    Get
      Return ic.IntegerByIndex(slotindex_maxsize)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_maxsize) = value
    End Set
  End Property

  Public Property uppercase As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_uppercase)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_uppercase) = value
    End Set
  End Property

  Public Property lowercase As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_lowercase)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_lowercase) = value
    End Set
  End Property

  ''' <summary>
  ''' Builds a new wrapper around the same ic on each call, so the Slot view and these properties
  ''' act on one underlying object.
  ''' </summary>
  Public Function Slot() As S10_Slots_ades
    Return New S10_Slots_ades(ic)
  End Function

End Class

''' <summary>
''' Companion view that exposes each field as a Slot object rather than as its value, using the
''' shared indexes of S10_ades.
''' </summary>
Public Class S10_Slots_ades

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property name As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_name)
    End Get
  End Property

  Public ReadOnly Property type As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_type)
    End Get
  End Property

  Public ReadOnly Property contentclass As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_contentclass)
    End Get
  End Property

  Public ReadOnly Property dbcolname As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_dbcolname)
    End Get
  End Property

  Public ReadOnly Property label As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_label)
    End Get
  End Property

  Public ReadOnly Property heading As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_heading)
    End Get
  End Property

  Public ReadOnly Property maxsize As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_maxsize)
    End Get
  End Property

  Public ReadOnly Property uppercase As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_uppercase)
    End Get
  End Property

  Public ReadOnly Property lowercase As Slot
    Get
      Return ic.SlotByIndex(S10_ades.slotindex_lowercase)
    End Get
  End Property

End Class
