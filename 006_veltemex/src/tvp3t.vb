' Turns the four string fields of a tvp3t S10 object into named Visual Basic properties that read
' and write ic through cached slot indexes. The indexes are shared fields filled by name in
' Initialize_slotindex and stay 0 until then, so that call must come first. Slot() wraps the same
' ic in S10_Slots_tvp3t, which uses those indexes to return NormeLor.Slot objects rather than
' string values.
Imports NormeLor
Public Class S10_tvp3t
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvp3t; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' A positional read with no name lookup; while slotindex_mandt is still 0 it returns
            ' whatever slot sits at index 0.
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
    Public Property paat3() As String
        Get
            Return ic.StringByIndex(slotindex_paat3)
        End Get
        Set(ByVal Value As String)
            ' The value goes to ic unchanged; no check or conversion takes place here.
            ic.StringByIndex(slotindex_paat3) = Value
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
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_spras As Integer 'Sprache
    ''' <summary>
    ''' One value per class, shared by all instances, so every object read through S10_tvp3t is
    ''' assumed to have the same slot layout.
    ''' </summary>
    Friend Shared slotindex_paat3 As Integer
    Friend Shared slotindex_bezei As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvp3t" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Although an instance method, it sets class-wide fields, so one call on any instance whose ic
    ''' knows these names serves all of them; a later call overwrites the indexes.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_paat3 = ic.IndexByName("paat3")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvp3t"
    Public Function Slot() As S10_Slots_tvp3t
        ' Each call creates a new wrapper on this instance's ic.
        Return New S10_Slots_tvp3t(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvp3t.Slot"
''' <summary>
''' Returns NormeLor.Slot objects rather than values. It reads the indexes resolved in S10_tvp3t.
''' </summary>
Public Class S10_Slots_tvp3t
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Stores the object only; each property then asks it for the slot at the matching
        ' S10_tvp3t index.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp3t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp3t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property paat3() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp3t.slotindex_paat3)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp3t.slotindex_bezei)
        End Get
    End Property
#End Region
End Class
#End Region
