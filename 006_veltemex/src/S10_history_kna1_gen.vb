''' <summary>
''' Maps six String slots to typed properties. Initialize_slotindex caches each slot's index from
''' IndexByName in a Shared field, the properties read and write through StringByIndex at those
''' indices, and Slot returns an S10_Slots_history_kna1 that exposes the same indices as
''' NormeLor.Slot objects. Initialize_slotindex must run before the accessors of either class are
''' used, because until then every index is 0 and all six properties address one slot.
''' </summary>
Public Class S10_history_kna1
Inherits NormeLor.Any

Friend Shared slotindex_kunnr As Integer
Friend Shared slotindex_landx As Integer
Friend Shared slotindex_name1 As Integer
Friend Shared slotindex_pstlz As Integer
Friend Shared slotindex_ort01 As Integer
Friend Shared slotindex_pstlz_ort01 As Integer
Sub New()
   S10classname = "history_kna1"
End Sub
''' <summary>
''' Fills the Shared indices used by every instance and by S10_Slots_history_kna1. A second call
''' overwrites them for all of these.
''' </summary>
Public Sub Initialize_slotindex()
   slotindex_kunnr = ic.IndexByName("kunnr")
   slotindex_landx = ic.IndexByName("landx")
   slotindex_name1 = ic.IndexByName("name1")
   slotindex_pstlz = ic.IndexByName("pstlz")
   slotindex_ort01 = ic.IndexByName("ort01")
   slotindex_pstlz_ort01 = ic.IndexByName("pstlz_ort01")
End Sub
Public Property kunnr As String
   Get
      kunnr = ic.StringByIndex(slotindex_kunnr)
   End Get
   Set
      ic.StringByIndex(slotindex_kunnr) = Value
   End Set
End Property
Public Property landx As String
   Get
      landx = ic.StringByIndex(slotindex_landx)
   End Get
   Set
      ic.StringByIndex(slotindex_landx) = Value
   End Set
End Property
Public Property name1 As String
   Get
      name1 = ic.StringByIndex(slotindex_name1)
   End Get
   Set
      ic.StringByIndex(slotindex_name1) = Value
   End Set
End Property
Public Property pstlz As String
   Get
      pstlz = ic.StringByIndex(slotindex_pstlz)
   End Get
   Set
      ic.StringByIndex(slotindex_pstlz) = Value
   End Set
End Property
Public Property ort01 As String
   Get
      ort01 = ic.StringByIndex(slotindex_ort01)
   End Get
   Set
      ic.StringByIndex(slotindex_ort01) = Value
   End Set
End Property
''' <summary>
''' pstlz_ort01 is a slot of its own. The pstlz and ort01 setters write only their own indices, so
''' this class never updates pstlz_ort01 when either of them changes.
''' </summary>
Public Property pstlz_ort01 As String
   Get
      pstlz_ort01 = ic.StringByIndex(slotindex_pstlz_ort01)
   End Get
   Set
      ic.StringByIndex(slotindex_pstlz_ort01) = Value
   End Set
End Property
Public Shadows Function Slot() As S10_Slots_history_kna1
   Return New S10_Slots_history_kna1(ic)
End Function
End Class
''' <summary>
''' Holds no indices of its own; it reads S10_history_kna1's Friend Shared fields on every access.
''' </summary>
Public Class S10_Slots_history_kna1
Public ic As NormeLor.SmaragdObject
Sub New(myic As NormeLor.SmaragdObject)
   ic = myic
End Sub
Public ReadOnly Property kunnr As NormeLor.Slot
   Get
      kunnr = ic.SlotByIndex(S10_history_kna1.slotindex_kunnr)
   End Get
End Property
Public ReadOnly Property landx As NormeLor.Slot
   Get
      landx = ic.SlotByIndex(S10_history_kna1.slotindex_landx)
   End Get
End Property
Public ReadOnly Property name1 As NormeLor.Slot
   Get
      name1 = ic.SlotByIndex(S10_history_kna1.slotindex_name1)
   End Get
End Property
Public ReadOnly Property pstlz As NormeLor.Slot
   Get
      pstlz = ic.SlotByIndex(S10_history_kna1.slotindex_pstlz)
   End Get
End Property
Public ReadOnly Property ort01 As NormeLor.Slot
   Get
      ort01 = ic.SlotByIndex(S10_history_kna1.slotindex_ort01)
   End Get
End Property
Public ReadOnly Property pstlz_ort01 As NormeLor.Slot
   Get
      pstlz_ort01 = ic.SlotByIndex(S10_history_kna1.slotindex_pstlz_ort01)
   End Get
End Property
End Class
