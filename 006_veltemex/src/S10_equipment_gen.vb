''' <summary>
''' Gives typed, named properties over index-addressed slots. Initialize_slotindex looks up each
''' slot name once with ic.IndexByName and caches the index in a Shared field, and every property
''' then goes straight to that index with StringByIndex, DateByIndex or FolderByIndex. Because the
''' index fields are Shared, one lookup serves every S10_equipment and every S10_Slots_equipment, so
''' Initialize_slotindex must run before any accessor on either class. S10_Slots_equipment, returned
''' by Slot, reads the same Friend index fields but hands back each slot as a NormeLor.Slot rather
''' than its value.
''' </summary>
Public Class S10_equipment
Inherits NormeLor.Any

''' <summary>
''' These fields are Shared, so the whole class keeps one index per slot name, and Friend, so
''' S10_Slots_equipment can read them. Each field keeps Integer's default 0 until
''' Initialize_slotindex runs. For example, before that call slotindex_equnr and slotindex_matnr are
''' both 0, so a write to matnr lands in the same slot that equnr reads.
''' </summary>
Friend Shared slotindex_equnr As Integer
Friend Shared slotindex_matnr As Integer
Friend Shared slotindex_sernr As Integer
Friend Shared slotindex_gwldt As Integer
Friend Shared slotindex_gwlen As Integer
Friend Shared slotindex_eqktx As Integer
Friend Shared slotindex_datab As Integer
Friend Shared slotindex_wapos As Integer
Friend Shared slotindex_warpl As Integer
Friend Shared slotindex_status As Integer
Friend Shared slotindex_maintenance_yesno As Integer
Friend Shared slotindex_nplda As Integer
Friend Shared slotindex_sdaufnr As Integer
Friend Shared slotindex_venddat As Integer
Friend Shared slotindex_parentaufnr As Integer
Friend Shared slotindex_notifications As Integer
Friend Shared slotindex_serviceorders As Integer
Friend Shared slotindex_serviceoperations As Integer
Friend Shared slotindex_jests As Integer
Friend Shared slotindex_serviceoperationstemp As Integer
Friend Shared slotindex_longtexthtml As Integer
Friend Shared slotindex_longtext_language As Integer
Friend Shared slotindex_serviceorders_sort As Integer
Friend Shared slotindex_equipment_input As Integer
Friend Shared slotindex_equipment_output As Integer
Friend Shared slotindex_equipmenttext_input As Integer
Friend Shared slotindex_equipmenttext_output As Integer
Friend Shared slotindex_rfcmessages As Integer
Friend Shared slotindex_equipmentaddon1 As Integer
Friend Shared slotindex_equipmentaddon2 As Integer
''' <summary>
''' Only sets S10classname. It does not fill the Shared slot indices, which takes a separate
''' Initialize_slotindex call.
''' </summary>
Sub New()
   S10classname = "equipment"
End Sub
''' <summary>
''' Resolves every slot name through ic.IndexByName and stores the result in the Shared fields.
''' Because the fields are Shared, a call on a second instance overwrites the indices used by every
''' other instance and every S10_Slots_equipment. Each lookup is by name, so the order of these
''' lines does not matter, but each string must match a name that IndexByName knows; renaming a
''' property leaves its lookup string unchanged.
''' </summary>
Public Sub Initialize_slotindex()
   slotindex_equnr = ic.IndexByName("equnr")
   slotindex_matnr = ic.IndexByName("matnr")
   slotindex_sernr = ic.IndexByName("sernr")
   slotindex_gwldt = ic.IndexByName("gwldt")
   slotindex_gwlen = ic.IndexByName("gwlen")
   slotindex_eqktx = ic.IndexByName("eqktx")
   slotindex_datab = ic.IndexByName("datab")
   slotindex_wapos = ic.IndexByName("wapos")
   slotindex_warpl = ic.IndexByName("warpl")
   slotindex_status = ic.IndexByName("status")
   slotindex_maintenance_yesno = ic.IndexByName("maintenance_yesno")
   slotindex_nplda = ic.IndexByName("nplda")
   slotindex_sdaufnr = ic.IndexByName("sdaufnr")
   slotindex_venddat = ic.IndexByName("venddat")
   slotindex_parentaufnr = ic.IndexByName("parentaufnr")
   slotindex_notifications = ic.IndexByName("notifications")
   slotindex_serviceorders = ic.IndexByName("serviceorders")
   slotindex_serviceoperations = ic.IndexByName("serviceoperations")
   slotindex_jests = ic.IndexByName("jests")
   slotindex_serviceoperationstemp = ic.IndexByName("serviceoperationstemp")
   slotindex_longtexthtml = ic.IndexByName("longtexthtml")
   slotindex_longtext_language = ic.IndexByName("longtext_language")
   slotindex_serviceorders_sort = ic.IndexByName("serviceorders_sort")
   slotindex_equipment_input = ic.IndexByName("equipment_input")
   slotindex_equipment_output = ic.IndexByName("equipment_output")
   slotindex_equipmenttext_input = ic.IndexByName("equipmenttext_input")
   slotindex_equipmenttext_output = ic.IndexByName("equipmenttext_output")
   slotindex_rfcmessages = ic.IndexByName("rfcmessages")
   slotindex_equipmentaddon1 = ic.IndexByName("equipmentaddon1")
   slotindex_equipmentaddon2 = ic.IndexByName("equipmentaddon2")
End Sub
''' <summary>
''' String properties pass the value straight to and from StringByIndex at the cached index. This
''' class does no trimming, validation or conversion.
''' </summary>
Public Property equnr As String
   Get
      equnr = ic.StringByIndex(slotindex_equnr)
   End Get
   Set
      ic.StringByIndex(slotindex_equnr) = Value
   End Set
End Property
Public Property matnr As String
   Get
      matnr = ic.StringByIndex(slotindex_matnr)
   End Get
   Set
      ic.StringByIndex(slotindex_matnr) = Value
   End Set
End Property
Public Property sernr As String
   Get
      sernr = ic.StringByIndex(slotindex_sernr)
   End Get
   Set
      ic.StringByIndex(slotindex_sernr) = Value
   End Set
End Property
''' <summary>
''' Date properties go through DateByIndex. Date is a value type, so the getter never yields
''' Nothing, and assigning Nothing passes Date's default value rather than an empty one.
''' </summary>
Public Property gwldt As Date
   Get
      gwldt = ic.DateByIndex(slotindex_gwldt)
   End Get
   Set
      ic.DateByIndex(slotindex_gwldt) = Value
   End Set
End Property
Public Property gwlen As Date
   Get
      gwlen = ic.DateByIndex(slotindex_gwlen)
   End Get
   Set
      ic.DateByIndex(slotindex_gwlen) = Value
   End Set
End Property
Public Property eqktx As String
   Get
      eqktx = ic.StringByIndex(slotindex_eqktx)
   End Get
   Set
      ic.StringByIndex(slotindex_eqktx) = Value
   End Set
End Property
Public Property datab As Date
   Get
      datab = ic.DateByIndex(slotindex_datab)
   End Get
   Set
      ic.DateByIndex(slotindex_datab) = Value
   End Set
End Property
Public Property wapos As String
   Get
      wapos = ic.StringByIndex(slotindex_wapos)
   End Get
   Set
      ic.StringByIndex(slotindex_wapos) = Value
   End Set
End Property
Public Property warpl As String
   Get
      warpl = ic.StringByIndex(slotindex_warpl)
   End Get
   Set
      ic.StringByIndex(slotindex_warpl) = Value
   End Set
End Property
Public Property status As String
   Get
      status = ic.StringByIndex(slotindex_status)
   End Get
   Set
      ic.StringByIndex(slotindex_status) = Value
   End Set
End Property
''' <summary>
''' Held as a String, not a Boolean, so any text is accepted unchanged and callers must interpret it
''' themselves.
''' </summary>
Public Property maintenance_yesno As String
   Get
      maintenance_yesno = ic.StringByIndex(slotindex_maintenance_yesno)
   End Get
   Set
      ic.StringByIndex(slotindex_maintenance_yesno) = Value
   End Set
End Property
Public Property nplda As Date
   Get
      nplda = ic.DateByIndex(slotindex_nplda)
   End Get
   Set
      ic.DateByIndex(slotindex_nplda) = Value
   End Set
End Property
Public Property sdaufnr As String
   Get
      sdaufnr = ic.StringByIndex(slotindex_sdaufnr)
   End Get
   Set
      ic.StringByIndex(slotindex_sdaufnr) = Value
   End Set
End Property
Public Property venddat As Date
   Get
      venddat = ic.DateByIndex(slotindex_venddat)
   End Get
   Set
      ic.DateByIndex(slotindex_venddat) = Value
   End Set
End Property
Public Property parentaufnr As String
   Get
      parentaufnr = ic.StringByIndex(slotindex_parentaufnr)
   End Get
   Set
      ic.StringByIndex(slotindex_parentaufnr) = Value
   End Set
End Property
''' <summary>
''' Folder properties are ReadOnly and return whatever FolderByIndex gives for the slot. With no
''' setter, the folder behind the slot cannot be replaced through this class; it can only be used as
''' returned.
''' </summary>
Public ReadOnly Property notifications As NormeLor.Folder
   Get
      notifications = ic.FolderByIndex(slotindex_notifications)
   End Get
End Property
Public ReadOnly Property serviceorders As NormeLor.Folder
   Get
      serviceorders = ic.FolderByIndex(slotindex_serviceorders)
   End Get
End Property
Public ReadOnly Property serviceoperations As NormeLor.Folder
   Get
      serviceoperations = ic.FolderByIndex(slotindex_serviceoperations)
   End Get
End Property
Public ReadOnly Property jests As NormeLor.Folder
   Get
      jests = ic.FolderByIndex(slotindex_jests)
   End Get
End Property
Public ReadOnly Property serviceoperationstemp As NormeLor.Folder
   Get
      serviceoperationstemp = ic.FolderByIndex(slotindex_serviceoperationstemp)
   End Get
End Property
Public Property longtexthtml As String
   Get
      longtexthtml = ic.StringByIndex(slotindex_longtexthtml)
   End Get
   Set
      ic.StringByIndex(slotindex_longtexthtml) = Value
   End Set
End Property
Public Property longtext_language As String
   Get
      longtext_language = ic.StringByIndex(slotindex_longtext_language)
   End Get
   Set
      ic.StringByIndex(slotindex_longtext_language) = Value
   End Set
End Property
Public Property serviceorders_sort As String
   Get
      serviceorders_sort = ic.StringByIndex(slotindex_serviceorders_sort)
   End Get
   Set
      ic.StringByIndex(slotindex_serviceorders_sort) = Value
   End Set
End Property
''' <summary>
''' equipment_input, equipment_output, equipmenttext_input and equipmenttext_output are four
''' separate slots. Nothing in this class copies entries from an input folder to its output folder.
''' </summary>
Public ReadOnly Property equipment_input As NormeLor.Folder
   Get
      equipment_input = ic.FolderByIndex(slotindex_equipment_input)
   End Get
End Property
Public ReadOnly Property equipment_output As NormeLor.Folder
   Get
      equipment_output = ic.FolderByIndex(slotindex_equipment_output)
   End Get
End Property
Public ReadOnly Property equipmenttext_input As NormeLor.Folder
   Get
      equipmenttext_input = ic.FolderByIndex(slotindex_equipmenttext_input)
   End Get
End Property
Public ReadOnly Property equipmenttext_output As NormeLor.Folder
   Get
      equipmenttext_output = ic.FolderByIndex(slotindex_equipmenttext_output)
   End Get
End Property
Public ReadOnly Property rfcmessages As NormeLor.Folder
   Get
      rfcmessages = ic.FolderByIndex(slotindex_rfcmessages)
   End Get
End Property
''' <summary>
''' equipmentaddon1 and equipmentaddon2 are independent String slots; setting one leaves the other
''' untouched.
''' </summary>
Public Property equipmentaddon1 As String
   Get
      equipmentaddon1 = ic.StringByIndex(slotindex_equipmentaddon1)
   End Get
   Set
      ic.StringByIndex(slotindex_equipmentaddon1) = Value
   End Set
End Property
Public Property equipmentaddon2 As String
   Get
      equipmentaddon2 = ic.StringByIndex(slotindex_equipmentaddon2)
   End Get
   Set
      ic.StringByIndex(slotindex_equipmentaddon2) = Value
   End Set
End Property
''' <summary>
''' Shadows hides the base Slot member, so a caller holding this object as NormeLor.Any gets the base
''' member, not this typed one. Each call creates a new S10_Slots_equipment over the current ic.
''' </summary>
Public Shadows Function Slot() As S10_Slots_equipment
   Return New S10_Slots_equipment(ic)
End Function
End Class
''' <summary>
''' Exposes each slot of the wrapped object as a NormeLor.Slot instead of its value. It holds no
''' indices of its own: every getter reads the Shared index fields of S10_equipment, so
''' S10_equipment.Initialize_slotindex must have filled them first, or every property here resolves
''' to index 0.
''' </summary>
Public Class S10_Slots_equipment
''' <summary>
''' This field is Public and assignable, so code holding a wrapper can point it at another object,
''' and all later getters then read from that one.
''' </summary>
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
   ic = myic
End Sub
''' <summary>
''' Each getter calls SlotByIndex afresh on every access, using the index current at that moment. A
''' later Initialize_slotindex is therefore seen by wrappers that already exist.
''' </summary>
Public ReadOnly Property equnr As NormeLor.Slot
   Get
      equnr = ic.SlotByIndex(S10_equipment.slotindex_equnr)
   End Get
End Property
Public ReadOnly Property matnr As NormeLor.Slot
   Get
      matnr = ic.SlotByIndex(S10_equipment.slotindex_matnr)
   End Get
End Property
Public ReadOnly Property sernr As NormeLor.Slot
   Get
      sernr = ic.SlotByIndex(S10_equipment.slotindex_sernr)
   End Get
End Property
Public ReadOnly Property gwldt As NormeLor.Slot
   Get
      gwldt = ic.SlotByIndex(S10_equipment.slotindex_gwldt)
   End Get
End Property
Public ReadOnly Property gwlen As NormeLor.Slot
   Get
      gwlen = ic.SlotByIndex(S10_equipment.slotindex_gwlen)
   End Get
End Property
Public ReadOnly Property eqktx As NormeLor.Slot
   Get
      eqktx = ic.SlotByIndex(S10_equipment.slotindex_eqktx)
   End Get
End Property
Public ReadOnly Property datab As NormeLor.Slot
   Get
      datab = ic.SlotByIndex(S10_equipment.slotindex_datab)
   End Get
End Property
Public ReadOnly Property wapos As NormeLor.Slot
   Get
      wapos = ic.SlotByIndex(S10_equipment.slotindex_wapos)
   End Get
End Property
Public ReadOnly Property warpl As NormeLor.Slot
   Get
      warpl = ic.SlotByIndex(S10_equipment.slotindex_warpl)
   End Get
End Property
Public ReadOnly Property status As NormeLor.Slot
   Get
      status = ic.SlotByIndex(S10_equipment.slotindex_status)
   End Get
End Property
Public ReadOnly Property maintenance_yesno As NormeLor.Slot
   Get
      maintenance_yesno = ic.SlotByIndex(S10_equipment.slotindex_maintenance_yesno)
   End Get
End Property
Public ReadOnly Property nplda As NormeLor.Slot
   Get
      nplda = ic.SlotByIndex(S10_equipment.slotindex_nplda)
   End Get
End Property
Public ReadOnly Property sdaufnr As NormeLor.Slot
   Get
      sdaufnr = ic.SlotByIndex(S10_equipment.slotindex_sdaufnr)
   End Get
End Property
Public ReadOnly Property venddat As NormeLor.Slot
   Get
      venddat = ic.SlotByIndex(S10_equipment.slotindex_venddat)
   End Get
End Property
Public ReadOnly Property parentaufnr As NormeLor.Slot
   Get
      parentaufnr = ic.SlotByIndex(S10_equipment.slotindex_parentaufnr)
   End Get
End Property
''' <summary>
''' Folder slots such as notifications come back here as NormeLor.Slot, the same type as the String
''' and Date slots, not as NormeLor.Folder as on S10_equipment.
''' </summary>
Public ReadOnly Property notifications As NormeLor.Slot
   Get
      notifications = ic.SlotByIndex(S10_equipment.slotindex_notifications)
   End Get
End Property
Public ReadOnly Property serviceorders As NormeLor.Slot
   Get
      serviceorders = ic.SlotByIndex(S10_equipment.slotindex_serviceorders)
   End Get
End Property
Public ReadOnly Property serviceoperations As NormeLor.Slot
   Get
      serviceoperations = ic.SlotByIndex(S10_equipment.slotindex_serviceoperations)
   End Get
End Property
Public ReadOnly Property jests As NormeLor.Slot
   Get
      jests = ic.SlotByIndex(S10_equipment.slotindex_jests)
   End Get
End Property
Public ReadOnly Property serviceoperationstemp As NormeLor.Slot
   Get
      serviceoperationstemp = ic.SlotByIndex(S10_equipment.slotindex_serviceoperationstemp)
   End Get
End Property
Public ReadOnly Property longtexthtml As NormeLor.Slot
   Get
      longtexthtml = ic.SlotByIndex(S10_equipment.slotindex_longtexthtml)
   End Get
End Property
Public ReadOnly Property longtext_language As NormeLor.Slot
   Get
      longtext_language = ic.SlotByIndex(S10_equipment.slotindex_longtext_language)
   End Get
End Property
Public ReadOnly Property serviceorders_sort As NormeLor.Slot
   Get
      serviceorders_sort = ic.SlotByIndex(S10_equipment.slotindex_serviceorders_sort)
   End Get
End Property
Public ReadOnly Property equipment_input As NormeLor.Slot
   Get
      equipment_input = ic.SlotByIndex(S10_equipment.slotindex_equipment_input)
   End Get
End Property
Public ReadOnly Property equipment_output As NormeLor.Slot
   Get
      equipment_output = ic.SlotByIndex(S10_equipment.slotindex_equipment_output)
   End Get
End Property
Public ReadOnly Property equipmenttext_input As NormeLor.Slot
   Get
      equipmenttext_input = ic.SlotByIndex(S10_equipment.slotindex_equipmenttext_input)
   End Get
End Property
Public ReadOnly Property equipmenttext_output As NormeLor.Slot
   Get
      equipmenttext_output = ic.SlotByIndex(S10_equipment.slotindex_equipmenttext_output)
   End Get
End Property
Public ReadOnly Property rfcmessages As NormeLor.Slot
   Get
      rfcmessages = ic.SlotByIndex(S10_equipment.slotindex_rfcmessages)
   End Get
End Property
Public ReadOnly Property equipmentaddon1 As NormeLor.Slot
   Get
      equipmentaddon1 = ic.SlotByIndex(S10_equipment.slotindex_equipmentaddon1)
   End Get
End Property
''' <summary>
''' The properties here mirror S10_equipment one for one. Adding a slot means adding a Shared field,
''' a lookup in Initialize_slotindex, a typed property in S10_equipment and an accessor here,
''' keeping the name string identical in all of them.
''' </summary>
Public ReadOnly Property equipmentaddon2 As NormeLor.Slot
   Get
      equipmentaddon2 = ic.SlotByIndex(S10_equipment.slotindex_equipmentaddon2)
   End Get
End Property
End Class
