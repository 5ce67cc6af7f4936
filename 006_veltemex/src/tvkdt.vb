' Provides string properties for the four fields of a tvkdt S10 object, each translated into an
' indexed read or write on ic. Initialize_slotindex resolves the field names into shared indexes,
' which every instance and S10_Slots_tvkdt then use; until it runs all of them are 0. Slot() gives
' a wrapper on the same ic that returns NormeLor.Slot objects for these indexes instead of their
' values.
Imports NormeLor
Public Class S10_tvkdt
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvkdt; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Works by position only; with slotindex_mandt still 0 it would return whatever slot
            ' sits at index 0.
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
    Public Property kalks() As String
        Get
            Return ic.StringByIndex(slotindex_kalks)
        End Get
        Set(ByVal Value As String)
            ' Writes the value through to ic as is; nothing in this class validates it.
            ic.StringByIndex(slotindex_kalks) = Value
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
    ''' Shared with the other indexes, so resolving kalks for one object fixes the slot number used
    ''' for all objects of this class.
    ''' </summary>
    Friend Shared slotindex_kalks As Integer
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvkdt" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if IndexByName gives 1 for "spras" and 3 for "kalks", spras and kalks on any
    ''' instance then address slots 1 and 3, and the Slots class does the same.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_kalks = ic.IndexByName("kalks")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvkdt"
    Public Function Slot() As S10_Slots_tvkdt
        ' Returns a fresh wrapper each time, built on this instance's ic.
        Return New S10_Slots_tvkdt(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvkdt.Slot"
''' <summary>
''' Gives the NormeLor.Slot objects instead of values, using the indexes held by S10_tvkdt.
''' </summary>
Public Class S10_Slots_tvkdt
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Keeps the reference only; no lookup happens here, so the indexes of S10_tvkdt must
        ' already be set.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkdt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkdt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property kalks() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkdt.slotindex_kalks)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkdt.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
