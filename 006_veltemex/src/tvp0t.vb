' Maps the four string fields of a tvp0t S10 object onto named properties that read and write ic
' by slot index instead of by name. The indexes are shared fields resolved by name once in
' Initialize_slotindex; until then they are 0, so that call has to come before any property or
' slot access. Slot() builds an S10_Slots_tvp0t on the same ic, which returns the NormeLor.Slot
' objects at those indexes instead of strings.
Imports NormeLor
Public Class S10_tvp0t
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvp0t; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' An indexed read with no name lookup; it is correct only once slotindex_mandt matches
            ' this object's layout.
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
    Public Property paat0() As String
        Get
            Return ic.StringByIndex(slotindex_paat0)
        End Get
        Set(ByVal Value As String)
            ' Passes the value to ic unchanged; this class applies no check or conversion.
            ic.StringByIndex(slotindex_paat0) = Value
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
    ''' Class-wide rather than per instance, so one initialization serves every S10_tvp0t and its
    ''' Slots class; before it, all four indexes are 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_spras As Integer 'Sprache
    Friend Shared slotindex_paat0 As Integer
    Friend Shared slotindex_bezei As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvp0t" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Each name is looked up on its own, so the order of these lines does not matter, but each
    ''' string must match a slot name known to ic.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_paat0 = ic.IndexByName("paat0")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvp0t"
    Public Function Slot() As S10_Slots_tvp0t
        ' Returns a fresh wrapper on every call; nothing is cached.
        Return New S10_Slots_tvp0t(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvp0t.Slot"
''' <summary>
''' Returns NormeLor.Slot objects instead of values. The indexes come from S10_tvp0t and must already
''' be set.
''' </summary>
Public Class S10_Slots_tvp0t
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Stores the object only; the slot numbers are taken from S10_tvp0t whenever a property is
        ' read.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp0t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp0t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property paat0() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp0t.slotindex_paat0)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp0t.slotindex_bezei)
        End Get
    End Property
#End Region
End Class
#End Region
