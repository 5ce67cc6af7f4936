' Turns the four string fields of a tvkbt S10 object into named properties that read and write ic
' through cached slot indexes. The indexes are class-wide shared fields, resolved by name once in
' Initialize_slotindex, and are 0 until then, so that call must come first. S10_Slots_tvkbt,
' obtained through Slot(), reads the same fields to return NormeLor.Slot objects rather than their
' text.
Imports NormeLor
Public Class S10_tvkbt
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvkbt; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Indexed read with no name lookup; it depends on slotindex_mandt having been set for
            ' a matching slot layout.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_spras) = Value
        End Set
    End Property
    Public Property vkbur() As String
        Get
            Return ic.StringByIndex(slotindex_vkbur)
        End Get
        Set(ByVal Value As String)
            ' The value reaches ic as given; this class applies no check or conversion.
            ic.StringByIndex(slotindex_vkbur) = Value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_bezei) = Value
        End Set
    End Property
    ''' <summary>
    ''' Held per class rather than per instance, so one initialization serves every S10_tvkbt and
    ''' S10_Slots_tvkbt.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_spras As Integer 'Sprache
    Friend Shared slotindex_vkbur As Integer 'Vertriebsbüro
    Friend Shared slotindex_bezei As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvkbt" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Each name is looked up independently, so the order of these four lines does not matter; what
    ''' matters is that the names match the slots known to ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_vkbur = ic.IndexByName("vkbur")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvkbt"
    Public Function Slot() As S10_Slots_tvkbt
        ' Each call creates a new wrapper around this instance's ic; nothing is cached.
        Return New S10_Slots_tvkbt(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvkbt.Slot"
''' <summary>
''' Returns NormeLor.Slot objects rather than values. It reads the shared indexes of S10_tvkbt.
''' </summary>
Public Class S10_Slots_tvkbt
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Stores the object only; the slot indexes themselves come from S10_tvkbt each time a
        ' property is read.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkbt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkbt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property vkbur() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkbt.slotindex_vkbur)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkbt.slotindex_bezei)
        End Get
    End Property
#End Region
End Class
#End Region
