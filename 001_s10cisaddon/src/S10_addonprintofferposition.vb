'#Class Addonprintofferposition
Public Class S10_addonprintofferposition
   Inherits NormeLor.Any
   ''' <summary>
   ''' Shared slot positions for every instance, filled by Initialize_slotindex and used by both the
   ''' properties and S10_Slots_addonprintofferposition. Until that call each one is the Integer
   ''' default 0.
   ''' </summary>
   Friend Shared slotindex_vbeln As Integer
   Friend Shared slotindex_posnr As Integer
   Friend Shared slotindex_matnr As Integer
   Friend Shared slotindex_kwmeng As Integer
   Friend Shared slotindex_yourmatnr As Integer
   ''' <summary>
   ''' Only the class name is set here. Index resolution is a separate step that must follow
   ''' construction, once ic is available.
   ''' </summary>
   Sub New()
      Me.S10classname = "addonprintofferposition"
   End Sub
   ''' <summary>
   ''' Resolves all five slot names on this object's ic into the Shared fields. A later call from
   ''' another instance replaces the indices for all of them.
   ''' </summary>
   Public Sub Initialize_slotindex()
      slotindex_vbeln = ic.IndexByName("vbeln")
      slotindex_posnr = ic.IndexByName("posnr")
      slotindex_matnr = ic.IndexByName("matnr")
      slotindex_kwmeng = ic.IndexByName("kwmeng")
      slotindex_yourmatnr = ic.IndexByName("yourmatnr")
   End Sub
   Public Property vbeln() As String
      Get
         Return ic.StringByIndex(slotindex_vbeln)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_vbeln) = value
      End Set
   End Property
   Public Property posnr() As String
      Get
         Return ic.StringByIndex(slotindex_posnr)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_posnr) = value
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
   ''' <summary>
   ''' kwmeng is read and written as a String like every other slot here. Parsing it to a number,
   ''' and handling text that does not parse, is left to the caller.
   ''' </summary>
   Public Property kwmeng() As String
      Get
         Return ic.StringByIndex(slotindex_kwmeng)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_kwmeng) = value
      End Set
   End Property
   Public Property yourmatnr() As String
      Get
         Return ic.StringByIndex(slotindex_yourmatnr)
      End Get
      Set(ByVal value As String)
         ic.StringByIndex(slotindex_yourmatnr) = value
      End Set
   End Property
   ''' <summary>
   ''' Returns a new wrapper over the same ic on each call, exposing Slot objects rather than their
   ''' String values.
   ''' </summary>
   Public Function Slot() As s10cisaddon.S10_Slots_addonprintofferposition
      Return New S10_Slots_addonprintofferposition(ic)
   End Function
End Class
''' <summary>
''' Uses the Shared indices of S10_addonprintofferposition, so it gives meaningful slots only after
''' Initialize_slotindex has run on an instance of that class.
''' </summary>
Public Class S10_Slots_addonprintofferposition
   Public ic As NormeLor.SmaragdObject
   Sub New(myic As NormeLor.SmaragdObject)
      Me.ic = myic
   End Sub
   Public ReadOnly Property vbeln() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_vbeln)
      End Get
   End Property
   Public ReadOnly Property posnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_posnr)
      End Get
   End Property
   Public ReadOnly Property matnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_matnr)
      End Get
   End Property
   Public ReadOnly Property kwmeng() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_kwmeng)
      End Get
   End Property
   Public ReadOnly Property yourmatnr() As NormeLor.Slot
      Get
         Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_yourmatnr)
      End Get
   End Property
End Class
'/#Class Addonprintofferposition
