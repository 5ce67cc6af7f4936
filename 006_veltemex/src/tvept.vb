' Wraps a tvept S10 object so that its four string fields can be read and written as ordinary
' properties, each going through ic by a slot index rather than by name. Initialize_slotindex
' resolves the four names once into shared fields, and both the properties and S10_Slots_tvept
' rely on it having run first. S10_Slots_tvept is built from the same ic and returns the
' NormeLor.Slot objects at those indexes instead of their text.
Imports NormeLor
Public Class S10_tvept
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvept; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            ' Writes straight to the slot at slotindex_mandt; while that index is still 0, the
            ' write lands on whatever field sits at index 0.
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
    Public Property ettyp() As String
        Get
            Return ic.StringByIndex(slotindex_ettyp)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ettyp) = Value
        End Set
    End Property
    Public Property vtext() As String
        Get
            Return ic.StringByIndex(slotindex_vtext)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_vtext) = Value
        End Set
    End Property
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_spras As Integer 'Sprache
    ''' <summary>
    ''' Like the other indexes, one value serves all instances, so every object read through this
    ''' class is assumed to share the same slot layout.
    ''' </summary>
    Friend Shared slotindex_ettyp As Integer
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvept" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if IndexByName returns 3 for "ettyp", the ettyp property of every instance then
    ''' reads and writes slot 3, and S10_Slots_tvept.ettyp returns ic.SlotByIndex(3).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_ettyp = ic.IndexByName("ettyp")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvept"
    Public Function Slot() As S10_Slots_tvept
        ' A new wrapper is created on every call; nothing is cached in this class.
        Return New S10_Slots_tvept(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvept.Slot"
Public Class S10_Slots_tvept
    ''' <summary>
    ''' Public and writable, so a wrapper can be pointed at another object later; it keeps using the
    ''' shared indexes of S10_tvept either way.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvept.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvept.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property ettyp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvept.slotindex_ettyp)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvept.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
