'#Class Addonprintoffer
Public Class S10_addonprintoffer
   Inherits NormeLor.Any
   ''' <summary>
   ''' Shared across all instances and set by Initialize_slotindex. The properties and
   ''' S10_Slots_addonprintoffer read these indices, so they refer to index 0 until that method has
   ''' run.
   ''' </summary>
   Friend Shared slotindex_vbeln As Integer
   Friend Shared slotindex_kunnr As Integer
   Friend Shared slotindex_servicecontract As Integer
   Sub New()
      Me.S10classname = "addonprintoffer"
   End Sub
   ''' <summary>
   ''' Resolves the three slot names on this object's ic. Because the targets are Shared, the most
   ''' recent call sets the indices for every instance.
   ''' </summary>
   Public Sub Initialize_slotindex()
      slotindex_vbeln = ic.IndexByName("vbeln")
      slotindex_kunnr = ic.IndexByName("kunnr")
      slotindex_servicecontract = ic.IndexByName("servicecontract")
   End Sub
   Public Property vbeln() As String
      Get
         Return ic.StringByIndex(slotindex_vbeln)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_vbeln) = value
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
   Public Property servicecontract() As String
      Get
         Return ic.StringByIndex(slotindex_servicecontract)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_servicecontract) = value
      End Set
   End Property
   ''' <summary>
   ''' Creates a new S10_Slots_addonprintoffer over this ic on each call, for code that needs the
   ''' Slot objects instead of String values.
   ''' </summary>
   Public Function Slot() As s10cisaddon.S10_Slots_addonprintoffer
      Return New S10_Slots_addonprintoffer(ic)
   End Function
End Class
''' <summary>
''' Reads its indices from S10_addonprintoffer rather than keeping its own, so both classes stay in
''' step after a single Initialize_slotindex call.
''' </summary>
Public Class S10_Slots_addonprintoffer
   Public ic As NormeLor.SmaragdObject
   Sub New(myic As NormeLor.SmaragdObject)
      Me.ic = myic
   End Sub
   Public ReadOnly Property vbeln() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintoffer.slotindex_vbeln)
      End Get
   End Property
   Public ReadOnly Property kunnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintoffer.slotindex_kunnr)
      End Get
   End Property
   Public ReadOnly Property servicecontract() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintoffer.slotindex_servicecontract)
      End Get
   End Property
End Class
'/#Class Addonprintoffer
