Imports NormeLor

''' <summary>
''' Typed view over the ic object's slots vbeln, kunnr and servicecontract; each property reads or
''' writes the string stored at a cached slot index.
''' </summary>
Public Class S10_addonprintoffer
    Inherits Any
    ''' <summary>
    ''' Slot indexes are Shared, so Initialize_slotindex resolves them once for the class. Every
    ''' instance and S10_Slots_addonprintoffer then reuses them, and until that call they are all 0.
    ''' </summary>
    Friend Shared slotindex_vbeln As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_servicecontract As Integer
    Sub New()
        MyBase.New()
        S10classname = "addonprintoffer"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_vbeln = ic.IndexByName("vbeln")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_servicecontract = ic.IndexByName("servicecontract")
    End Sub
    Public Property vbeln As String
        Get
            Return ic.StringByIndex(slotindex_vbeln)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbeln) = value
        End Set
    End Property
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property servicecontract As String
        Get
            Return ic.StringByIndex(slotindex_servicecontract)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_servicecontract) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a new wrapper over the same ic that yields Slot objects instead of string values.
    ''' </summary>
    Public Function Slot() As S10_Slots_addonprintoffer
        Return New S10_Slots_addonprintoffer(ic)
    End Function
End Class
''' <summary>
''' Looks up the Shared indexes of S10_addonprintoffer, so it returns the right slots only after
''' that class's Initialize_slotindex has run.
''' </summary>
Public Class S10_Slots_addonprintoffer
    Public ic As SmaragdObject
    Public Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property vbeln As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintoffer.slotindex_vbeln)
        End Get
    End Property
    Public ReadOnly Property kunnr As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintoffer.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property servicecontract As Slot
        Get
            Return ic.SlotByIndex(S10_addonprintoffer.slotindex_servicecontract)
        End Get
    End Property
End Class
