' Maps the three string fields of a tvc7 S10 object onto named Visual Basic properties, each of
' which reads or writes ic by a cached slot index instead of by name. Initialize_slotindex looks
' each name up once through ic.IndexByName and stores the result in shared fields, which stay 0
' until it runs. Slot() passes the same ic to S10_Slots_tvc7, whose read-only properties use those
' shared indexes to return NormeLor.Slot objects rather than string values.
Imports NormeLor
Public Class S10_tvc7
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvc7; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property ktaer() As String
        Get
            ' The lookup is purely positional, so it relies on slotindex_ktaer having been
            ' resolved against an object with the same slot layout as this one.
            Return ic.StringByIndex(slotindex_ktaer)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ktaer) = Value
        End Set
    End Property
    Public Property kateb() As String
        Get
            Return ic.StringByIndex(slotindex_kateb)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_kateb) = Value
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
    ''' <summary>
    ''' Shared by every instance and also read by S10_Slots_tvc7; all three start at 0, so before
    ''' initialization ktaer, kateb and vtext would all address index 0.
    ''' </summary>
    Friend Shared slotindex_ktaer As Integer 'Aktivitäts-Kategorie
    Friend Shared slotindex_kateb As Integer 'Aktivitäts-Kategorieebene
    Friend Shared slotindex_vtext As Integer 'Beschreibung
#End Region
    Sub New()
        S10classname = "tvc7" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' This instance method fills shared fields, so one call on any instance whose ic knows these
    ''' names sets the indexes for every S10_tvc7 and for its Slots class.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_ktaer = ic.IndexByName("ktaer")
        slotindex_kateb = ic.IndexByName("kateb")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvc7"
    Public Function Slot() As S10_Slots_tvc7
        Return New S10_Slots_tvc7(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvc7.Slot"
''' <summary>
''' Returns NormeLor.Slot objects instead of values. It has no indexes of its own and reads those of
''' S10_tvc7.
''' </summary>
Public Class S10_Slots_tvc7
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property ktaer() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvc7.slotindex_ktaer)
        End Get
    End Property
    Public ReadOnly Property kateb() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvc7.slotindex_kateb)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvc7.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
