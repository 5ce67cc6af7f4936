''' <summary>
''' Gives typed access to twenty String slots and one read-only folder slot, char_values.
''' Initialize_slotindex looks up each name once with IndexByName and stores the index in a Shared
''' field, and the properties then call StringByIndex or FolderByIndex at that index. All indices
''' are 0 until Initialize_slotindex runs, and any later call replaces them for every instance. Slot
''' returns a new S10_Slots_iclassattr built over ic.
''' </summary>
Public Class S10_iclassattr
Inherits NormeLor.Any

''' <summary>
''' Shared across all S10_iclassattr instances, and Friend so other code in the assembly can read
''' them. For example, before Initialize_slotindex runs, slotindex_atinn and slotindex_atbez are
''' both 0, so atinn and atbez would read and write the same slot.
''' </summary>
Friend Shared slotindex_atinn As Integer
Friend Shared slotindex_adzhl As Integer
Friend Shared slotindex_atnam As Integer
Friend Shared slotindex_atidn As Integer
Friend Shared slotindex_atfor As Integer
Friend Shared slotindex_anzst As Integer
Friend Shared slotindex_anzdz As Integer
Friend Shared slotindex_atvor As Integer
Friend Shared slotindex_atsch As Integer
Friend Shared slotindex_atkle As Integer
Friend Shared slotindex_atkon As Integer
Friend Shared slotindex_atend As Integer
Friend Shared slotindex_ataen As Integer
Friend Shared slotindex_atkla As Integer
Friend Shared slotindex_aterf As Integer
Friend Shared slotindex_atein As Integer
Friend Shared slotindex_atame As Integer
Friend Shared slotindex_atwme As Integer
Friend Shared slotindex_msehi As Integer
Friend Shared slotindex_char_values As Integer
Friend Shared slotindex_atbez As Integer
Sub New()
   S10classname = "iclassattr"
End Sub
''' <summary>
''' Each lookup is by name, so the order of these calls does not affect the indices. Only the name
''' strings must match what IndexByName knows.
''' </summary>
Public Sub Initialize_slotindex()
   slotindex_atinn = ic.IndexByName("atinn")
   slotindex_adzhl = ic.IndexByName("adzhl")
   slotindex_atnam = ic.IndexByName("atnam")
   slotindex_atidn = ic.IndexByName("atidn")
   slotindex_atfor = ic.IndexByName("atfor")
   slotindex_anzst = ic.IndexByName("anzst")
   slotindex_anzdz = ic.IndexByName("anzdz")
   slotindex_atvor = ic.IndexByName("atvor")
   slotindex_atsch = ic.IndexByName("atsch")
   slotindex_atkle = ic.IndexByName("atkle")
   slotindex_atkon = ic.IndexByName("atkon")
   slotindex_atend = ic.IndexByName("atend")
   slotindex_ataen = ic.IndexByName("ataen")
   slotindex_atkla = ic.IndexByName("atkla")
   slotindex_aterf = ic.IndexByName("aterf")
   slotindex_atein = ic.IndexByName("atein")
   slotindex_atame = ic.IndexByName("atame")
   slotindex_atwme = ic.IndexByName("atwme")
   slotindex_msehi = ic.IndexByName("msehi")
   slotindex_char_values = ic.IndexByName("char_values")
   slotindex_atbez = ic.IndexByName("atbez")
End Sub
Public Property atinn As String
   Get
      atinn = ic.StringByIndex(slotindex_atinn)
   End Get
   Set
      ic.StringByIndex(slotindex_atinn) = Value
   End Set
End Property
Public Property adzhl As String
   Get
      adzhl = ic.StringByIndex(slotindex_adzhl)
   End Get
   Set
      ic.StringByIndex(slotindex_adzhl) = Value
   End Set
End Property
Public Property atnam As String
   Get
      atnam = ic.StringByIndex(slotindex_atnam)
   End Get
   Set
      ic.StringByIndex(slotindex_atnam) = Value
   End Set
End Property
Public Property atidn As String
   Get
      atidn = ic.StringByIndex(slotindex_atidn)
   End Get
   Set
      ic.StringByIndex(slotindex_atidn) = Value
   End Set
End Property
Public Property atfor As String
   Get
      atfor = ic.StringByIndex(slotindex_atfor)
   End Get
   Set
      ic.StringByIndex(slotindex_atfor) = Value
   End Set
End Property
''' <summary>
''' anzst and anzdz are Strings here, so this class passes their text through unchanged and any
''' numeric reading is left to callers.
''' </summary>
Public Property anzst As String
   Get
      anzst = ic.StringByIndex(slotindex_anzst)
   End Get
   Set
      ic.StringByIndex(slotindex_anzst) = Value
   End Set
End Property
Public Property anzdz As String
   Get
      anzdz = ic.StringByIndex(slotindex_anzdz)
   End Get
   Set
      ic.StringByIndex(slotindex_anzdz) = Value
   End Set
End Property
Public Property atvor As String
   Get
      atvor = ic.StringByIndex(slotindex_atvor)
   End Get
   Set
      ic.StringByIndex(slotindex_atvor) = Value
   End Set
End Property
Public Property atsch As String
   Get
      atsch = ic.StringByIndex(slotindex_atsch)
   End Get
   Set
      ic.StringByIndex(slotindex_atsch) = Value
   End Set
End Property
Public Property atkle As String
   Get
      atkle = ic.StringByIndex(slotindex_atkle)
   End Get
   Set
      ic.StringByIndex(slotindex_atkle) = Value
   End Set
End Property
Public Property atkon As String
   Get
      atkon = ic.StringByIndex(slotindex_atkon)
   End Get
   Set
      ic.StringByIndex(slotindex_atkon) = Value
   End Set
End Property
Public Property atend As String
   Get
      atend = ic.StringByIndex(slotindex_atend)
   End Get
   Set
      ic.StringByIndex(slotindex_atend) = Value
   End Set
End Property
Public Property ataen As String
   Get
      ataen = ic.StringByIndex(slotindex_ataen)
   End Get
   Set
      ic.StringByIndex(slotindex_ataen) = Value
   End Set
End Property
Public Property atkla As String
   Get
      atkla = ic.StringByIndex(slotindex_atkla)
   End Get
   Set
      ic.StringByIndex(slotindex_atkla) = Value
   End Set
End Property
Public Property aterf As String
   Get
      aterf = ic.StringByIndex(slotindex_aterf)
   End Get
   Set
      ic.StringByIndex(slotindex_aterf) = Value
   End Set
End Property
Public Property atein As String
   Get
      atein = ic.StringByIndex(slotindex_atein)
   End Get
   Set
      ic.StringByIndex(slotindex_atein) = Value
   End Set
End Property
Public Property atame As String
   Get
      atame = ic.StringByIndex(slotindex_atame)
   End Get
   Set
      ic.StringByIndex(slotindex_atame) = Value
   End Set
End Property
Public Property atwme As String
   Get
      atwme = ic.StringByIndex(slotindex_atwme)
   End Get
   Set
      ic.StringByIndex(slotindex_atwme) = Value
   End Set
End Property
Public Property msehi As String
   Get
      msehi = ic.StringByIndex(slotindex_msehi)
   End Get
   Set
      ic.StringByIndex(slotindex_msehi) = Value
   End Set
End Property
''' <summary>
''' The only folder slot and the only ReadOnly property in this class. Its folder comes from
''' FolderByIndex and cannot be replaced through it.
''' </summary>
Public ReadOnly Property char_values As NormeLor.Folder
   Get
      char_values = ic.FolderByIndex(slotindex_char_values)
   End Get
End Property
''' <summary>
''' Declared after char_values but a plain String like the ones before it. Its position has no
''' effect, since every index comes from a name lookup.
''' </summary>
Public Property atbez As String
   Get
      atbez = ic.StringByIndex(slotindex_atbez)
   End Get
   Set
      ic.StringByIndex(slotindex_atbez) = Value
   End Set
End Property
''' <summary>
''' Builds a fresh S10_Slots_iclassattr over ic on each call. Because of Shadows, a caller holding
''' this object as NormeLor.Any reaches the base Slot member instead of this one.
''' </summary>
Public Shadows Function Slot() As S10_Slots_iclassattr
   Return New S10_Slots_iclassattr(ic)
End Function
End Class
