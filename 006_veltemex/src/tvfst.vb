' Gives typed string access to the four fields of a tvfst S10 object, translating each property
' into an indexed read or write on ic. The slot numbers are looked up by name once, in
' Initialize_slotindex, and kept in shared fields that every instance and the S10_Slots_tvfst
' class read. That call has to come before any property access, because the fields default to 0.
' Slot() hands ic to S10_Slots_tvfst, whose properties return NormeLor.Slot objects for the same
' indexes.
Imports NormeLor
Public Class S10_tvfst
    Inherits Any 'Diese Oberklasse muss für alle S10-Klassen eingegeben werden
#Region "Definition der mit tvfst; liegt nicht vor; liegt nicht vor verknüpften Visual Basic Properties"
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Wert:"
    Public Property mandt() As String
        Get
            ' Indexed access avoids a name lookup on every read; the cost is that the index must
            ' already match this object's layout.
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
    Public Property faksp() As String
        Get
            Return ic.StringByIndex(slotindex_faksp)
        End Get
        Set(ByVal Value As String)
            ' The value goes to ic unchanged; no check on length or content happens in this class.
            ic.StringByIndex(slotindex_faksp) = Value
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
    ''' These shared indexes belong to the class, not the instance, so resolving them for one object
    ''' fixes them for all objects of this class.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer 'Mandant
    Friend Shared slotindex_spras As Integer 'Sprache
    Friend Shared slotindex_faksp As Integer 'Fakturasperre
    Friend Shared slotindex_vtext As Integer 'Bezeichnung
#End Region
    Sub New()
        S10classname = "tvfst" 'original assigned SAP Classname, may be changed to inofficial names if automatically generated
    End Sub
    ''' <summary>
    ''' The names passed here must match the slot names known to ic; if one is renamed in the data
    ''' model, only this string and the matching property need to change.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_faksp = ic.IndexByName("faksp")
        slotindex_vtext = ic.IndexByName("vtext")
    End Sub
#End Region
#Region "Slots einer S10-Instanz gezielt abgreifen tvfst"
    Public Function Slot() As S10_Slots_tvfst
        Return New S10_Slots_tvfst(ic)
    End Function
#End Region
End Class
#Region "Class for accessing S10 Slot-Information via S10_tvfst.Slot"
''' <summary>
''' Gives the NormeLor.Slot objects rather than values, using the shared indexes held by S10_tvfst.
''' </summary>
Public Class S10_Slots_tvfst
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' Keeps the given object as is; every property then asks it for a slot by the index held
        ' in S10_tvfst.
        ic = myic
    End Sub
#Region "Visual Basic Properties zur Abkürzung von Slot-Namen: S10-Feldname -> VB-Propertyname: Slot file->Property:"
    Public ReadOnly Property mandt() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvfst.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property spras() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvfst.slotindex_spras)
        End Get
    End Property
    Public ReadOnly Property faksp() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvfst.slotindex_faksp)
        End Get
    End Property
    Public ReadOnly Property vtext() As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_tvfst.slotindex_vtext)
        End Get
    End Property
#End Region
End Class
#End Region
