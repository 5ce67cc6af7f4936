Imports NormeLor

''' <summary>
''' Typed view over five string slots of the ic object: vbeln, posnr, matnr, kwmeng and yourmatnr.
''' Each property goes through a slot index cached for the whole class.
''' </summary>
Public Class S10_addonprintofferposition
    Inherits Any
    ''' <summary>
    ''' These indexes are Shared. They hold 0 until Initialize_slotindex runs, and they are then
    ''' used by every instance of this class and by S10_Slots_addonprintofferposition.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_posnr As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_kwmeng As Integer
    Friend Shared slotindex_yourmatnr As Integer
    Sub New()
        MyBase.New()
        S10classname = "addonprintofferposition"
    End Sub
    ''' <summary>
    ''' Resolves each slot name to its index on ic. It must run before any property or Slot accessor
    ''' is used, or all of them address index 0.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_posnr = ic.IndexByName("posnr")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_kwmeng = ic.IndexByName("kwmeng")
        slotindex_yourmatnr = ic.IndexByName("yourmatnr")
    End Sub
    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property posnr As String
        Get
            Return ic.StringByIndex(slotindex_posnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_posnr) = value
        End Set
    End Property
    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    ''' <summary>
    ''' kwmeng is exposed as a string like the other slots; no numeric parsing or formatting happens
    ''' here.
    ''' </summary>
    Public Property kwmeng As String
        Get
            Return ic.StringByIndex(slotindex_kwmeng)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kwmeng) = value
        End Set
    End Property
    Public Property yourmatnr As String
        Get
            Return ic.StringByIndex(slotindex_yourmatnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_yourmatnr) = value
        End Set
    End Property
    ''' <summary>
    ''' Gives access to the Slot objects behind the properties, built on the same ic, for callers
    ''' that need the slot rather than its string value.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonprintofferposition
        Return New S10_Slots_addonprintofferposition(ic)
    End Function
End Class
''' <summary>
''' Holds only the ic reference it was built with and reads the indexes from
''' S10_addonprintofferposition, so both classes must agree on the same initialized indexes.
''' </summary>
Public Class S10_Slots_addonprintofferposition
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property posnr As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_posnr)
        End Get
    End Property
    Public ReadOnly Property matnr As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property kwmeng As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_kwmeng)
        End Get
    End Property
    Public ReadOnly Property yourmatnr As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintofferposition.slotindex_yourmatnr)
        End Get
    End Property
End Class
