' Gives the nine string fields of a tvkov S10 object named Visual Basic properties, each turning a
' read or write into an indexed call on ic. Initialize_slotindex resolves all nine names once
' through ic.IndexByName and stores the results in shared fields, which are 0 until it runs. Every
' property of this class and of S10_Slots_tvkov reads those same fields, so the call order is
' fixed: initialize first, then use properties or Slot(). Slot() wraps the same ic in
' S10_Slots_tvkov, which returns the NormeLor.Slot objects at those indexes instead of their
' string values.
Imports NormeLor
Public Class S10_tvkov
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvkov; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' A purely positional read; it depends on slotindex_mandt having been resolved against
            ' an object with the same slot layout.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            ' The new value goes to ic unchanged; no check, trimming or conversion happens in this
            ' class.
            ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property vkorg() As String
        Get
            Return ic.StringByIndex(slotindex_vkorg)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vkorg) = Value
        End Set
    End Property
    Public Property vtweg() As String
        Get
            Return ic.StringByIndex(slotindex_vtweg)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vtweg) = Value
        End Set
    End Property
    Public Property vtwko() As String
        Get
            Return ic.StringByIndex(slotindex_vtwko)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vtwko) = Value
        End Set
    End Property
    Public Property vtwau() As String
        Get
            Return ic.StringByIndex(slotindex_vtwau)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vtwau) = Value
        End Set
    End Property
    Public Property vtwku() As String
        Get
            Return ic.StringByIndex(slotindex_vtwku)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vtwku) = Value
        End Set
    End Property
    Public Property vlgfi() As String
        Get
            Return ic.StringByIndex(slotindex_vlgfi)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vlgfi) = Value
        End Set
    End Property
    Public Property vltyp() As String
        Get
            Return ic.StringByIndex(slotindex_vltyp)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vltyp) = Value
        End Set
    End Property
    Public Property vlkeb() As String
        Get
            Return ic.StringByIndex(slotindex_vlkeb)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vlkeb) = Value
        End Set
    End Property
    ''' <summary>
    ''' These nine indexes belong to the class, not to one instance, so all objects read through
    ''' S10_tvkov are assumed to share one slot layout.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_vkorg As Integer 'Verkaufsorganisation
    Friend Shared slotindex_vtweg As Integer 'Vertriebsweg
    ''' <summary>
    ''' Like the other fields, this one starts at 0; before initialization vtwko and every other
    ''' property would point at the same slot 0.
    ''' </summary>
    Friend Shared slotindex_vtwko As Integer
    Friend Shared slotindex_vtwau As Integer
    Friend Shared slotindex_vtwku As Integer
    Friend Shared slotindex_vlgfi As Integer
    Friend Shared slotindex_vltyp As Integer
    Friend Shared slotindex_vlkeb As Integer
#End Region
    Sub New()
        S10classname = "tvkov" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Although an instance method, it writes shared fields, so one call on any instance whose ic
    ''' knows these names sets the indexes for all instances. For example, if "vtweg" resolves to 2,
    ''' vtweg on every instance then reads and writes slot 2, and S10_Slots_tvkov.vtweg returns
    ''' ic.SlotByIndex(2). Calling it again overwrites all nine with the new results.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_vtweg = ic.IndexByName("vtweg")
        slotindex_vtwko = ic.IndexByName("vtwko")
        slotindex_vtwau = ic.IndexByName("vtwau")
        slotindex_vtwku = ic.IndexByName("vtwku")
        slotindex_vlgfi = ic.IndexByName("vlgfi")
        slotindex_vltyp = ic.IndexByName("vltyp")
        slotindex_vlkeb = ic.IndexByName("vlkeb")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvkov"
    Public Function Slot() As S10_Slots_tvkov
        ' Each call builds a new wrapper around this instance's ic; nothing is cached.
        Return New S10_Slots_tvkov(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvkov.Slot"
''' <summary>
''' Returns NormeLor.Slot objects rather than values. It reads the shared indexes of S10_tvkov, so it
''' depends on Initialize_slotindex having run.
''' </summary>
Public Class S10_Slots_tvkov
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Stores the given object only; no index is resolved here, which is why the S10_tvkov
        ' indexes must already be set.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            ' Returns the slot itself as given by ic.SlotByIndex, not the string that
            ' S10_tvkov.mandt would return.
            Return ic.SlotByIndex(S10_tvkov.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property vtweg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vtweg)
        End Get
    End Property
    Public ReadOnly Property vtwko() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vtwko)
        End Get
    End Property
    Public ReadOnly Property vtwau() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vtwau)
        End Get
    End Property
    Public ReadOnly Property vtwku() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vtwku)
        End Get
    End Property
    Public ReadOnly Property vlgfi() As NormeLor.Slot
        Get
            ' Uses the shared S10_tvkov index, so it addresses the same slot that the string
            ' property vlgfi reads and writes.
            Return ic.SlotByIndex(S10_tvkov.slotindex_vlgfi)
        End Get
    End Property
    Public ReadOnly Property vltyp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vltyp)
        End Get
    End Property
    Public ReadOnly Property vlkeb() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkov.slotindex_vlkeb)
        End Get
    End Property
#End Region
End Class
#End Region
