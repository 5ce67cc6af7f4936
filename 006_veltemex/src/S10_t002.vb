Imports NormeLor
''' <summary>
''' Language (T002): SAP language key and its two-letter ISO code.
''' </summary>
Public Class S10_t002
    Inherits NormeLor.Any
    Friend Shared slotindex_spras As Integer 'Sprachenschlüssel
    Friend Shared slotindex_laiso As Integer 'ISO-Sprachcode
    Sub New()
        S10classname = "t002"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
        slotindex_laiso = ic.IndexByName("laiso")
    End Sub
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
    Public Property laiso() As String
        Get
            Return ic.StringByIndex(slotindex_laiso)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_laiso) = value
        End Set
    End Property
End Class
