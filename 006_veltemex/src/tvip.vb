' Exposes the three string fields of a tvip S10 object as Visual Basic properties that read and
' write ic by cached slot indexes. The shared indexes are set by name in Initialize_slotindex and
' are 0 until then, so that call must precede any property or slot access. Slot() wraps the same
' ic in S10_Slots_tvip, which returns the NormeLor.Slot objects at those indexes instead of
' values.
Imports NormeLor
Public Class S10_tvip
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvip; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' A plain indexed read; the slot number comes from the shared field, not from a name
            ' lookup.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_mandt) = Value
        End Set
    End Property
    Public Property pavip() As String
        Get
            Return ic.StringByIndex(slotindex_pavip)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_pavip) = Value
        End Set
    End Property
    Public Property bu_pavip() As String
        Get
            Return ic.StringByIndex(slotindex_bu_pavip)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_bu_pavip) = Value
        End Set
    End Property
    ''' <summary>
    ''' One value per class, shared by all instances and by S10_Slots_tvip; until initialization
    ''' mandt, pavip and bu_pavip all point at index 0.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_pavip As Integer
    Friend Shared slotindex_bu_pavip As Integer
#End Region
    Sub New()
        S10classname = "tvip" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Writes shared fields from an instance method, so calling it on any instance whose ic has
    ''' these names serves all instances; calling it again overwrites the indexes with the new
    ''' lookup results.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_pavip = ic.IndexByName("pavip")
        slotindex_bu_pavip = ic.IndexByName("bu_pavip")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvip"
    Public Function Slot() As S10_Slots_tvip
        ' Returns a fresh wrapper each time around this instance's ic.
        Return New S10_Slots_tvip(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvip.Slot"
''' <summary>
''' Returns NormeLor.Slot objects instead of values. The indexes are those of S10_tvip, so they must
''' already be initialized.
''' </summary>
Public Class S10_Slots_tvip
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Only stores the reference; no index is resolved here, which is why the S10_tvip indexes
        ' must be ready first.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvip.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property pavip() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvip.slotindex_pavip)
        End Get
    End Property
    Public ReadOnly Property bu_pavip() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvip.slotindex_bu_pavip)
        End Get
    End Property
#End Region
End Class
#End Region
