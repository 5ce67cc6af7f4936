' Exposes six string fields of a tvkos S10 object as named properties, each of which reads or
' writes ic by a slot index rather than by name. The six indexes are shared fields filled once by
' Initialize_slotindex through ic.IndexByName; they start at 0, so that call must come before any
' property or slot access. Because they are shared, one initialization serves every instance as
' well as S10_Slots_tvkos. Slot() passes ic to S10_Slots_tvkos, whose read-only properties return
' the NormeLor.Slot objects at the same indexes rather than their string values.
Imports NormeLor
Public Class S10_tvkos
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvkos; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Indexed read with no name lookup; it is correct only when slotindex_mandt matches
            ' this object's slot layout.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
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
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_spart) = Value
        End Set
    End Property
    Public Property spaku() As String
        Get
            Return ic.StringByIndex(slotindex_spaku)
        End Get
        Set(ByVal Value As String)
            ' The value is handed to ic unchanged; this class does no length or content check.
            ic.StringByIndex(slotindex_spaku) = Value
        End Set
    End Property
    Public Property spako() As String
        Get
            Return ic.StringByIndex(slotindex_spako)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_spako) = Value
        End Set
    End Property
    Public Property spaau() As String
        Get
            Return ic.StringByIndex(slotindex_spaau)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_spaau) = Value
        End Set
    End Property
    ''' <summary>
    ''' Class-wide fields, not per instance; before initialization all six are 0, so every property
    ''' would read and write the same slot.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_vkorg As Integer 'Verkaufsorganisation
    Friend Shared slotindex_spart As Integer 'Sparte
    Friend Shared slotindex_spaku As Integer
    Friend Shared slotindex_spako As Integer
    Friend Shared slotindex_spaau As Integer
#End Region
    Sub New()
        S10classname = "tvkos" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if "vkorg" resolves to 1 and "spart" to 2, vkorg and spart on every instance
    ''' address slots 1 and 2, and S10_Slots_tvkos returns ic.SlotByIndex(1) and ic.SlotByIndex(2)
    ''' for them. The lookups are independent, so their order here does not matter.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_vkorg = ic.IndexByName("vkorg")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_spaku = ic.IndexByName("spaku")
        slotindex_spako = ic.IndexByName("spako")
        slotindex_spaau = ic.IndexByName("spaau")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvkos"
    Public Function Slot() As S10_Slots_tvkos
        ' Creates a new wrapper on each call around this instance's ic.
        Return New S10_Slots_tvkos(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvkos.Slot"
''' <summary>
''' Gives the NormeLor.Slot objects instead of values. It has no indexes of its own and reads those of
''' S10_tvkos.
''' </summary>
Public Class S10_Slots_tvkos
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Keeps the given object only; the slot numbers are read from S10_tvkos each time a
        ' property is used.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkos.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property vkorg() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkos.slotindex_vkorg)
        End Get
    End Property
    Public ReadOnly Property spart() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkos.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property spaku() As NormeLor.Slot
        Get
            ' Returns what ic.SlotByIndex gives for this index, which is slot information rather
            ' than the string that S10_tvkos.spaku returns.
            Return ic.SlotByIndex(S10_tvkos.slotindex_spaku)
        End Get
    End Property
    Public ReadOnly Property spako() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkos.slotindex_spako)
        End Get
    End Property
    Public ReadOnly Property spaau() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkos.slotindex_spaau)
        End Get
    End Property
#End Region
End Class
#End Region
