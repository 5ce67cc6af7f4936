' Presents the three string fields of a tvkkt S10 object as Visual Basic properties, each reading
' or writing ic by a shared slot index. Initialize_slotindex fills those indexes by name and must
' run before any property or Slot accessor, since they start at 0. S10_Slots_tvkkt, built by
' Slot() from the same ic, returns the NormeLor.Slot objects at those indexes instead of strings.
Imports NormeLor
Public Class S10_tvkkt
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvkkt; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property ktaar() As String
        Get
            ' Reads by index, so the result is only right once slotindex_ktaar has been resolved
            ' for this slot layout.
            Return ic.StringByIndex(slotindex_ktaar)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_ktaar) = Value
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
    Public Property kale() As String
        Get
            Return ic.StringByIndex(slotindex_kale)
        End Get
        Set(ByVal Value As String)
            ic.StringByIndex(slotindex_kale) = Value
        End Set
    End Property
    ''' <summary>
    ''' Shared by all instances and by S10_Slots_tvkkt; until initialization ktaar, vtext and kale
    ''' all refer to index 0.
    ''' </summary>
    Friend Shared slotindex_ktaar As Integer
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
    Friend Shared slotindex_kale As Integer
#End Region
    Sub New()
        S10classname = "tvkkt" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' Although called on an instance, it sets class-wide fields; a second call overwrites them
    ''' with the results of the new lookup.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_ktaar = ic.IndexByName("ktaar")
        slotindex_vtext = ic.IndexByName("vtext")
        slotindex_kale = ic.IndexByName("kale")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvkkt"
    Public Function Slot() As S10_Slots_tvkkt
        ' A new wrapper per call; nothing is cached here.
        Return New S10_Slots_tvkkt(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvkkt.Slot"
''' <summary>
''' Returns NormeLor.Slot objects rather than values. It depends on the indexes resolved in S10_tvkkt.
''' </summary>
Public Class S10_Slots_tvkkt
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Stores the object only; every property then asks it for the slot at the matching
        ' S10_tvkkt index.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property ktaar() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkkt.slotindex_ktaar)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkkt.slotindex_vtext)
        End Get
    End Property
    Public ReadOnly Property kale() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvkkt.slotindex_kale)
        End Get
    End Property
#End Region
End Class
#End Region
