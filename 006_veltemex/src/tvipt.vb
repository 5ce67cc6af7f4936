' Makes the four text fields of a tvipt S10 object available as named string properties, each
' reading or writing ic by a slot index held in a shared field. Initialize_slotindex fills those
' fields once from ic.IndexByName; before that every index is 0 and all properties would hit the
' same slot. The companion S10_Slots_tvipt, created through Slot(), reuses the same indexes to
' return NormeLor.Slot objects instead of strings.
Imports NormeLor
Public Class S10_tvipt
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvipt; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Reads by position only, so the result is correct only if slotindex_mandt was
            ' resolved for an object with this slot layout.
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
    Public Property pavip() As String
        Get
            Return ic.StringByIndex(slotindex_pavip)
        End Get
        Set(ByVal Value As String)
            ' Passes the new text to ic unchanged; nothing here checks or converts it.
            ic.StringByIndex(slotindex_pavip) = Value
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
    ''' Shared like the others, so the same slot number is used for every S10_tvipt instance and by
    ''' S10_Slots_tvipt.pavip.
    ''' </summary>
    Friend Shared slotindex_pavip As Integer
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvipt" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' For example, if "spras" resolves to 2, spras on every instance reads and writes slot 2 and
    ''' S10_Slots_tvipt.spras returns ic.SlotByIndex(2).
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_pavip = ic.IndexByName("pavip")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvipt"
    Public Function Slot() As S10_Slots_tvipt
        ' A new wrapper per call, built on this instance's ic.
        Return New S10_Slots_tvipt(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvipt.Slot"
''' <summary>
''' Hands out NormeLor.Slot objects, not values. It relies on the indexes resolved in S10_tvipt.
''' </summary>
Public Class S10_Slots_tvipt
    ''' <summary>
    ''' Public and writable; changing it redirects all properties of this wrapper to another object
    ''' while the indexes stay those of S10_tvipt.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvipt.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvipt.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property pavip() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvipt.slotindex_pavip)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvipt.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
