Imports NormeLor
''' <summary>
''' Language names (T002T): the name of language sprsl in language spras.
''' </summary>
Public Class S10_t002t
    Inherits NormeLor.Any
    Friend Shared slotindex_spras As Integer 'Sprachenschlüssel
    Friend Shared slotindex_sprsl As Integer 'Sprachenschlüssel
    Friend Shared slotindex_sptxt As Integer 'Bezeichnung
    Sub New()
        S10classname = "t002t"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_sprsl = ic.IndexByName("sprsl")
        slotindex_sptxt = ic.IndexByName("sptxt")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property sprsl() As String
        Get
            Return ic.StringByIndex(slotindex_sprsl)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sprsl) = value
        End Set
    End Property
    Public Property sptxt() As String
        Get
            Return ic.StringByIndex(slotindex_sptxt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_sptxt) = value
        End Set
    End Property
End Class
