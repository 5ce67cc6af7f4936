' Presents the four string fields of a tvp2t S10 object as named properties, each turning a read
' or write into an indexed call on ic. Initialize_slotindex resolves the names into shared fields,
' which every instance and S10_Slots_tvp2t then use; they are 0 until it runs. Slot() passes ic to
' S10_Slots_tvp2t, whose properties return NormeLor.Slot objects at the same indexes instead of
' their text.
Imports NormeLor
Public Class S10_tvp2t
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvp2t; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Reads by position; the result depends on slotindex_mandt having been resolved for an
            ' object with this slot layout.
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
    Public Property paat2() As String
        Get
            Return ic.StringByIndex(slotindex_paat2)
        End Get
        Set(ByVal Value As String)
            ' Writes the value through to ic as is; nothing in this class validates it.
            ic.StringByIndex(slotindex_paat2) = Value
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
    ''' Shared like the others, so the slot number resolved for paat2 is used by every instance and
    ''' by S10_Slots_tvp2t.paat2.
    ''' </summary>
    Friend Shared slotindex_paat2 As Integer
    Friend Shared slotindex_bezei As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvp2t" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if "bezei" resolves to 3, bezei on every instance reads and writes slot 3 and
    ''' S10_Slots_tvp2t.bezei returns ic.SlotByIndex(3).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_paat2 = ic.IndexByName("paat2")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvp2t"
    Public Function Slot() As S10_Slots_tvp2t
        ' A new wrapper per call around this instance's ic.
        Return New S10_Slots_tvp2t(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvp2t.Slot"
''' <summary>
''' Gives the NormeLor.Slot objects rather than values, using the shared indexes of S10_tvp2t.
''' </summary>
Public Class S10_Slots_tvp2t
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Keeps the reference only; no lookup happens here, so the S10_tvp2t indexes must already
        ' be set.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp2t.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp2t.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property paat2() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp2t.slotindex_paat2)
        End Get
    End Property
    Public ReadOnly Property bezei() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvp2t.slotindex_bezei)
        End Get
    End Property
#End Region
End Class
#End Region
