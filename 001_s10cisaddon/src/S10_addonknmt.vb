'Class addonknmt
Public Class S10_addonknmt
    Inherits NormeLor.Any
    ''' <summary>
    ''' These slot positions are Shared by every instance and filled by Initialize_slotindex. Both
    ''' the properties here and S10_Slots_addonknmt read them, and until that method runs each one
    ''' holds the Integer default 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_vkorg As Integer
    Friend Shared slotindex_vtweg As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_kdmat As Integer
    Friend Shared slotindex_postx As Integer
    Sub New()
       ' The constructor only sets S10classname and does not resolve slot indices, so
       ' Initialize_slotindex has to be called on an instance with a usable ic before any property
       ' or Slot accessor is used.
       Me.S10classname = "addonknmt"
    End Sub
    ''' <summary>
    ''' Looks up each slot name on this object's ic and stores its position in the Shared fields. A
    ''' later call from another instance overwrites the indices for all instances, so every object
    ''' of this class is assumed to share one slot layout.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_kdmat = ic.IndexByName("kdmat")
        slotindex_postx = ic.IndexByName("postx")
    End Sub
    ''' <summary>
    ''' Each property maps directly to one slot through its cached index, reading and writing the
    ''' value as a String with no conversion or validation in this class.
    ''' </summary>
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
       End Set
    End Property
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vkorg) = value
       End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_vtweg) = value
       End Set
    End Property
    Public Property kunnr() As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kunnr) = value
       End Set
    End Property
    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
       End Set
    End Property
    Public Property kdmat() As String
        Get
            Return ic.StringByIndex(slotindex_kdmat)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_kdmat) = value
       End Set
    End Property
    Public Property postx() As String
        Get
            Return ic.StringByIndex(slotindex_postx)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_postx) = value
       End Set
    End Property
    ''' <summary>
    ''' Hands ic to a new wrapper on every call, giving access to the Slot objects themselves rather
    ''' than their String values.
    ''' </summary>
    Public Function Slot() As s10cisaddon.S10_Slots_addonknmt
        Return New S10_Slots_addonknmt(ic)
    End Function
End Class
''' <summary>
''' Holds no indices of its own and reads the Shared ones on S10_addonknmt, so it depends on
''' Initialize_slotindex having run on some S10_addonknmt instance.
''' </summary>
Public Class S10_Slots_addonknmt
   Public ic As NormeLor.SmaragdObject
   Sub New(myic As NormeLor.SmaragdObject)
      Me.ic = myic
   End Sub
   Public ReadOnly Property mandt() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_mandt)
      End Get
   End Property
   Public ReadOnly Property vkorg() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_vkorg)
      End Get
   End Property
   Public ReadOnly Property vtweg() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_vtweg)
      End Get
   End Property
   Public ReadOnly Property kunnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_kunnr)
      End Get
   End Property
   Public ReadOnly Property matnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_matnr)
      End Get
   End Property
   Public ReadOnly Property kdmat() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_kdmat)
      End Get
   End Property
   Public ReadOnly Property postx() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonknmt.slotindex_postx)
      End Get
   End Property
End Class
'/Class addonknmt
