' Wraps a tvlst S10 object so that its four string fields can be read and written as named
' properties, each going through ic by a cached slot index. Initialize_slotindex resolves the four
' names once into shared fields and must run before any property or slot access, since they start
' at 0. Slot() hands the same ic to S10_Slots_tvlst, which returns the NormeLor.Slot objects at
' those indexes rather than their values.
Imports NormeLor
Public Class S10_tvlst
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvlst; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Reads by position only; with slotindex_mandt still 0 it would return whatever slot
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
    Public Property lifsp() As String
        Get
            Return ic.StringByIndex(slotindex_lifsp)
        End Get
        Set(ByVal Value As String)
            ' The value is written through to ic as given; nothing here validates it.
            ic.StringByIndex(slotindex_lifsp) = Value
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
    ''' Shared with the other indexes, so the slot number found for lifsp applies to every instance
    ''' and to S10_Slots_tvlst.lifsp.
    ''' </summary>
    Friend Shared slotindex_lifsp As Integer
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvlst" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if IndexByName returns 2 for "lifsp", the lifsp property of every instance
    ''' reads and writes slot 2 and the Slots class returns ic.SlotByIndex(2).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_lifsp = ic.IndexByName("lifsp")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvlst"
    Public Function Slot() As S10_Slots_tvlst
        ' A new wrapper per call, built on this instance's ic.
        Return New S10_Slots_tvlst(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvlst.Slot"
''' <summary>
''' Hands out NormeLor.Slot objects, not values. It relies on the indexes held by S10_tvlst.
''' </summary>
Public Class S10_Slots_tvlst
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Keeps the reference only; properties read the S10_tvlst indexes at each access.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvlst.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvlst.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property lifsp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvlst.slotindex_lifsp)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvlst.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
