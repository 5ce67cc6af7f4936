' Maps three slots of ic, inherited from NormeLor.Any, to string properties. Initialize_slotindex
' resolves their indexes by name, and the properties read and write ic.StringByIndex with them.
' Slot wraps ic in S10_Slots_tvakt, which shares the same indexes.
Imports NormeLor

Public Class S10_tvakt
    Inherits NormeLor.Any
    Friend Shared slotindex_spras As Integer
    Friend Shared slotindex_auart As Integer
    Friend Shared slotindex_bezei As Integer
    Sub New()
        S10classname = "tvakt"
    End Sub
    ''' <summary>
    ''' Call before any property or Slot access; the shared indexes are 0 until this has run on some
    ''' instance.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_auart = ic.IndexByName("auart")
        slotindex_bezei = ic.IndexByName("bezei")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property auart() As String
        Get
            Return ic.StringByIndex(slotindex_auart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_auart) = value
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
    Public Function Slot() As S10_Slots_tvakt
        Return New S10_Slots_tvakt(ic)
    End Function
End Class
