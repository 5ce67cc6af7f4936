' Wraps a filecompareinfo object that holds a filename with two creation dates, two lengths and
' three flags. The dates are kept as strings, the lengths as Integer and the flags as Boolean,
' each reached through the ic accessor of that kind. S10_Slots_filecompareinfo, from Slot(),
' exposes the same fields as Slot objects. Initialize_slotindex must fill the shared indexes
' before either class is used.
Imports NormeLor

Public Class S10_filecompareinfo
  Inherits NormeLor.Any

  Public Sub New()
    S10classname = "filecompareinfo"
  End Sub

  ''' <summary>
  ''' Indexes are shared by all instances and default to 0 until Initialize_slotindex resolves them
  ''' by name.
  ''' </summary>
  Friend Shared slotindex_filename As Integer
  Friend Shared slotindex_creationdate1 As Integer
  Friend Shared slotindex_creationdate2 As Integer
  Friend Shared slotindex_length1 As Integer
  Friend Shared slotindex_length2 As Integer
  Friend Shared slotindex_delfile As Integer
  Friend Shared slotindex_newfile As Integer
  Friend Shared slotindex_exclude As Integer

  ''' <summary>
  ''' Looks up all eight field names on this instance's ic and stores the results for every
  ''' instance.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_filename = ic.IndexByName("filename")
    slotindex_creationdate1 = ic.IndexByName("creationdate1")
    slotindex_creationdate2 = ic.IndexByName("creationdate2")
    slotindex_length1 = ic.IndexByName("length1")
    slotindex_length2 = ic.IndexByName("length2")
    slotindex_delfile = ic.IndexByName("delfile")
    slotindex_newfile = ic.IndexByName("newfile")
    slotindex_exclude = ic.IndexByName("exclude")
  End Sub

  Public Property filename As String
    Get
      Return ic.StringByIndex(slotindex_filename)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_filename) = value
    End Set
  End Property

  ''' <summary>
  ''' Creation dates travel as plain strings, so no date parsing or validation happens here. Any
  ''' comparison a caller makes on them is textual unless the caller converts them.
  ''' </summary>
  Public Property creationdate1 As String
    Get
      Return ic.StringByIndex(slotindex_creationdate1)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_creationdate1) = value
    End Set
  End Property

  Public Property creationdate2 As String
    Get
      Return ic.StringByIndex(slotindex_creationdate2)
    End Get
    Set(value As String)
      ic.StringByIndex(slotindex_creationdate2) = value
    End Set
  End Property

  ''' <summary>
  ''' Lengths are 32-bit Integer values, so the largest length this property can carry is
  ''' 2,147,483,647.
  ''' </summary>
  Public Property length1 As Integer
    Get
      Return ic.IntegerByIndex(slotindex_length1)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_length1) = value
    End Set
  End Property

  Public Property length2 As Integer
    Get
      Return ic.IntegerByIndex(slotindex_length2)
    End Get
    Set(value As Integer)
      ic.IntegerByIndex(slotindex_length2) = value
    End Set
  End Property

  ''' <summary>
  ''' delfile, newfile and exclude are independent Boolean slots. Nothing here stops more than one
  ''' of them from being True at once.
  ''' </summary>
  Public Property delfile As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_delfile)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_delfile) = value
    End Set
  End Property

  Public Property newfile As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_newfile)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_newfile) = value
    End Set
  End Property

  Public Property exclude As Boolean
    Get
      Return ic.BooleanByIndex(slotindex_exclude)
    End Get
    Set(value As Boolean)
      ic.BooleanByIndex(slotindex_exclude) = value
    End Set
  End Property

  ''' <summary>
  ''' Returns a new Slot view sharing this object's ic.
  ''' </summary>
  Public Function Slot() As S10_Slots_filecompareinfo
    Return New S10_Slots_filecompareinfo(ic)
  End Function

End Class

''' <summary>
''' Slot-level view of the filecompareinfo fields, using the indexes resolved by
''' S10_filecompareinfo.
''' </summary>
Public Class S10_Slots_filecompareinfo

  Public ic As NormeLor.SmaragdObject
  Public Sub New(myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub

  Public ReadOnly Property filename As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_filename)
    End Get
  End Property

  Public ReadOnly Property creationdate1 As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_creationdate1)
    End Get
  End Property

  Public ReadOnly Property creationdate2 As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_creationdate2)
    End Get
  End Property

  Public ReadOnly Property length1 As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_length1)
    End Get
  End Property

  Public ReadOnly Property length2 As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_length2)
    End Get
  End Property

  Public ReadOnly Property delfile As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_delfile)
    End Get
  End Property

  Public ReadOnly Property newfile As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_newfile)
    End Get
  End Property

  Public ReadOnly Property exclude As Slot
    Get
      Return ic.SlotByIndex(S10_filecompareinfo.slotindex_exclude)
    End Get
  End Property

End Class
