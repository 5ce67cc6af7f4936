''' <summary>
''' Wraps slots with typed properties of four kinds: Strings through StringByIndex, one Boolean
''' through BooleanByIndex, one iclassmeta through ObjectByIndex, and five read-only folders through
''' FolderByIndex. Initialize_slotindex resolves every slot name once into Shared fields. This must
''' happen before any property of S10_iclass or S10_Slots_iclass is used, since each index is 0
''' until then. Slot returns a new S10_Slots_iclass that gives the same slots as NormeLor.Slot
''' objects.
''' </summary>
Public Class S10_iclass
Inherits NormeLor.Any

''' <summary>
''' Shared and Friend, like the other S10 index fields, so S10_Slots_iclass reads these same values.
''' For example, before Initialize_slotindex runs, slotindex_class and slotindex_rfcmessages are
''' both 0, so [class] and rfcmessages would address one slot.
''' </summary>
Friend Shared slotindex_class As Integer
Friend Shared slotindex_klart As Integer
Friend Shared slotindex_objek As Integer
Friend Shared slotindex_atnamlist As Integer
Friend Shared slotindex_atkla_longtext As Integer
Friend Shared slotindex_textid_longtext As Integer
Friend Shared slotindex_textkey_longtext As Integer
Friend Shared slotindex_language_longtext As Integer
Friend Shared slotindex_html_values As Integer
Friend Shared slotindex_ascii_values As Integer
Friend Shared slotindex_html_input_values As Integer
Friend Shared slotindex_html_print_values As Integer
Friend Shared slotindex_allattributes As Integer
Friend Shared slotindex_mymeta As Integer
Friend Shared slotindex_values As Integer
Friend Shared slotindex_attributes As Integer
Friend Shared slotindex_rfc_input As Integer
Friend Shared slotindex_rfc_output As Integer
Friend Shared slotindex_rfcmessages As Integer
Sub New()
   S10classname = "iclass"
End Sub
''' <summary>
''' Writes the Shared indices used by both S10_iclass and S10_Slots_iclass, and a call from another
''' instance replaces them for all. The lookup string for [class] is the plain word, without
''' brackets.
''' </summary>
Public Sub Initialize_slotindex()
   slotindex_class = ic.IndexByName("class")
   slotindex_klart = ic.IndexByName("klart")
   slotindex_objek = ic.IndexByName("objek")
   slotindex_atnamlist = ic.IndexByName("atnamlist")
   slotindex_atkla_longtext = ic.IndexByName("atkla_longtext")
   slotindex_textid_longtext = ic.IndexByName("textid_longtext")
   slotindex_textkey_longtext = ic.IndexByName("textkey_longtext")
   slotindex_language_longtext = ic.IndexByName("language_longtext")
   slotindex_html_values = ic.IndexByName("html_values")
   slotindex_ascii_values = ic.IndexByName("ascii_values")
   slotindex_html_input_values = ic.IndexByName("html_input_values")
   slotindex_html_print_values = ic.IndexByName("html_print_values")
   slotindex_allattributes = ic.IndexByName("allattributes")
   slotindex_mymeta = ic.IndexByName("mymeta")
   slotindex_values = ic.IndexByName("values")
   slotindex_attributes = ic.IndexByName("attributes")
   slotindex_rfc_input = ic.IndexByName("rfc_input")
   slotindex_rfc_output = ic.IndexByName("rfc_output")
   slotindex_rfcmessages = ic.IndexByName("rfcmessages")
End Sub
''' <summary>
''' The brackets let the reserved word Class serve as a property name. Its slot is still found by
''' the unbracketed name cached in slotindex_class.
''' </summary>
Public Property [class] As String
   Get
      [class] = ic.StringByIndex(slotindex_class)
   End Get
   Set
      ic.StringByIndex(slotindex_class) = Value
   End Set
End Property
Public Property klart As String
   Get
      klart = ic.StringByIndex(slotindex_klart)
   End Get
   Set
      ic.StringByIndex(slotindex_klart) = Value
   End Set
End Property
Public Property objek As String
   Get
      objek = ic.StringByIndex(slotindex_objek)
   End Get
   Set
      ic.StringByIndex(slotindex_objek) = Value
   End Set
End Property
Public Property atnamlist As String
   Get
      atnamlist = ic.StringByIndex(slotindex_atnamlist)
   End Get
   Set
      ic.StringByIndex(slotindex_atnamlist) = Value
   End Set
End Property
''' <summary>
''' The four longtext slots are plain Strings set one at a time. Nothing in this class checks that
''' they are filled together or agree with one another.
''' </summary>
Public Property atkla_longtext As String
   Get
      atkla_longtext = ic.StringByIndex(slotindex_atkla_longtext)
   End Get
   Set
      ic.StringByIndex(slotindex_atkla_longtext) = Value
   End Set
End Property
Public Property textid_longtext As String
   Get
      textid_longtext = ic.StringByIndex(slotindex_textid_longtext)
   End Get
   Set
      ic.StringByIndex(slotindex_textid_longtext) = Value
   End Set
End Property
Public Property textkey_longtext As String
   Get
      textkey_longtext = ic.StringByIndex(slotindex_textkey_longtext)
   End Get
   Set
      ic.StringByIndex(slotindex_textkey_longtext) = Value
   End Set
End Property
Public Property language_longtext As String
   Get
      language_longtext = ic.StringByIndex(slotindex_language_longtext)
   End Get
   Set
      ic.StringByIndex(slotindex_language_longtext) = Value
   End Set
End Property
''' <summary>
''' html_values, ascii_values, html_input_values and html_print_values are four independent slots.
''' Writing one does not regenerate or clear the others in this class.
''' </summary>
Public Property html_values As String
   Get
      html_values = ic.StringByIndex(slotindex_html_values)
   End Get
   Set
      ic.StringByIndex(slotindex_html_values) = Value
   End Set
End Property
Public Property ascii_values As String
   Get
      ascii_values = ic.StringByIndex(slotindex_ascii_values)
   End Get
   Set
      ic.StringByIndex(slotindex_ascii_values) = Value
   End Set
End Property
Public Property html_input_values As String
   Get
      html_input_values = ic.StringByIndex(slotindex_html_input_values)
   End Get
   Set
      ic.StringByIndex(slotindex_html_input_values) = Value
   End Set
End Property
Public Property html_print_values As String
   Get
      html_print_values = ic.StringByIndex(slotindex_html_print_values)
   End Get
   Set
      ic.StringByIndex(slotindex_html_print_values) = Value
   End Set
End Property
''' <summary>
''' Read and written through BooleanByIndex. Assigning Nothing passes False, because VB converts
''' Nothing to Boolean's default.
''' </summary>
Public Property allattributes As Boolean
   Get
      allattributes = ic.BooleanByIndex(slotindex_allattributes)
   End Get
   Set
      ic.BooleanByIndex(slotindex_allattributes) = Value
   End Set
End Property
''' <summary>
''' Hands back the result of ObjectByIndex as an iclassmeta, with no type check of its own. The
''' setter passes the given value to ObjectByIndex unchanged.
''' </summary>
Public Property mymeta As iclassmeta
   Get
      mymeta = ic.ObjectByIndex(slotindex_mymeta)
   End Get
   Set
      ic.ObjectByIndex(slotindex_mymeta) = Value
   End Set
End Property
''' <summary>
''' These folder slots are ReadOnly: the folders come from FolderByIndex and cannot be swapped
''' through these properties, only used as returned.
''' </summary>
Public ReadOnly Property values As NormeLor.Folder
   Get
      values = ic.FolderByIndex(slotindex_values)
   End Get
End Property
Public ReadOnly Property attributes As NormeLor.Folder
   Get
      attributes = ic.FolderByIndex(slotindex_attributes)
   End Get
End Property
''' <summary>
''' rfc_input, rfc_output and rfcmessages are three separate folders. Nothing in this class moves
''' entries between them.
''' </summary>
Public ReadOnly Property rfc_input As NormeLor.Folder
   Get
      rfc_input = ic.FolderByIndex(slotindex_rfc_input)
   End Get
End Property
Public ReadOnly Property rfc_output As NormeLor.Folder
   Get
      rfc_output = ic.FolderByIndex(slotindex_rfc_output)
   End Get
End Property
Public ReadOnly Property rfcmessages As NormeLor.Folder
   Get
      rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
   End Get
End Property
Public Shadows Function Slot() As S10_Slots_iclass
   Return New S10_Slots_iclass(ic)
End Function
End Class
''' <summary>
''' Same wrapper pattern as S10_Slots_equipment: it keeps only the object it was given and reads
''' S10_iclass's Friend Shared indices on each access, so it depends on
''' S10_iclass.Initialize_slotindex having run.
''' </summary>
Public Class S10_Slots_iclass
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
   ic = myic
End Sub
Public ReadOnly Property [class] As NormeLor.Slot
   Get
      [class] = ic.SlotByIndex(S10_iclass.slotindex_class)
   End Get
End Property
Public ReadOnly Property klart As NormeLor.Slot
   Get
      klart = ic.SlotByIndex(S10_iclass.slotindex_klart)
   End Get
End Property
Public ReadOnly Property objek As NormeLor.Slot
   Get
      objek = ic.SlotByIndex(S10_iclass.slotindex_objek)
   End Get
End Property
Public ReadOnly Property atnamlist As NormeLor.Slot
   Get
      atnamlist = ic.SlotByIndex(S10_iclass.slotindex_atnamlist)
   End Get
End Property
Public ReadOnly Property atkla_longtext As NormeLor.Slot
   Get
      atkla_longtext = ic.SlotByIndex(S10_iclass.slotindex_atkla_longtext)
   End Get
End Property
Public ReadOnly Property textid_longtext As NormeLor.Slot
   Get
      textid_longtext = ic.SlotByIndex(S10_iclass.slotindex_textid_longtext)
   End Get
End Property
Public ReadOnly Property textkey_longtext As NormeLor.Slot
   Get
      textkey_longtext = ic.SlotByIndex(S10_iclass.slotindex_textkey_longtext)
   End Get
End Property
Public ReadOnly Property language_longtext As NormeLor.Slot
   Get
      language_longtext = ic.SlotByIndex(S10_iclass.slotindex_language_longtext)
   End Get
End Property
Public ReadOnly Property html_values As NormeLor.Slot
   Get
      html_values = ic.SlotByIndex(S10_iclass.slotindex_html_values)
   End Get
End Property
Public ReadOnly Property ascii_values As NormeLor.Slot
   Get
      ascii_values = ic.SlotByIndex(S10_iclass.slotindex_ascii_values)
   End Get
End Property
Public ReadOnly Property html_input_values As NormeLor.Slot
   Get
      html_input_values = ic.SlotByIndex(S10_iclass.slotindex_html_input_values)
   End Get
End Property
Public ReadOnly Property html_print_values As NormeLor.Slot
   Get
      html_print_values = ic.SlotByIndex(S10_iclass.slotindex_html_print_values)
   End Get
End Property
''' <summary>
''' allattributes and mymeta come back here as NormeLor.Slot too, so the Boolean and iclassmeta
''' typing of S10_iclass does not apply to these accessors.
''' </summary>
Public ReadOnly Property allattributes As NormeLor.Slot
   Get
      allattributes = ic.SlotByIndex(S10_iclass.slotindex_allattributes)
   End Get
End Property
Public ReadOnly Property mymeta As NormeLor.Slot
   Get
      mymeta = ic.SlotByIndex(S10_iclass.slotindex_mymeta)
   End Get
End Property
Public ReadOnly Property values As NormeLor.Slot
   Get
      values = ic.SlotByIndex(S10_iclass.slotindex_values)
   End Get
End Property
Public ReadOnly Property attributes As NormeLor.Slot
   Get
      attributes = ic.SlotByIndex(S10_iclass.slotindex_attributes)
   End Get
End Property
Public ReadOnly Property rfc_input As NormeLor.Slot
   Get
      rfc_input = ic.SlotByIndex(S10_iclass.slotindex_rfc_input)
   End Get
End Property
Public ReadOnly Property rfc_output As NormeLor.Slot
   Get
      rfc_output = ic.SlotByIndex(S10_iclass.slotindex_rfc_output)
   End Get
End Property
''' <summary>
''' Mirrors S10_iclass property for property. A new slot needs a field, a lookup, a typed property
''' and an accessor here, all with the same name string, to stay in step.
''' </summary>
Public ReadOnly Property rfcmessages As NormeLor.Slot
   Get
      rfcmessages = ic.SlotByIndex(S10_iclass.slotindex_rfcmessages)
   End Get
End Property
End Class
