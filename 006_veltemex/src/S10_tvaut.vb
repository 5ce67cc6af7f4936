' Turns four slots of ic, inherited from NormeLor.Any, into string properties.
' Initialize_slotindex stores each slot's index, found by name, in a shared field, and the getters
' and setters use it with ic.StringByIndex. Slot exposes the same slots through S10_Slots_tvaut.
Imports NormeLor

Public Class S10_tvaut
    Inherits NormeLor.Any
    ''' <summary>
    ''' One shared copy for all instances, also read by S10_Slots_tvaut; each is 0 until
    ''' Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_augru As Integer
    Friend Shared slotindex_bezei As Integer
    Sub New()
        S10classname = "tvaut"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_spras = ic.IndexByName("spras")
        slotindex_augru = ic.IndexByName("augru")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property augru() As String
        Get
            Return ic.StringByIndex(slotindex_augru)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_augru) = value
        End Set
    End Property
    Public Property bezei() As String
        Get
            Return ic.StringByIndex(slotindex_bezei)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bezei) = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new wrapper on every call around this object's ic; it works only once the shared
    ''' indexes above are set.
    ''' </summary>
    Public Function Slot() As S10_Slots_tvaut
        Return New S10_Slots_tvaut(ic)
    End Function
End Class
