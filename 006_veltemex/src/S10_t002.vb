Imports NormeLor
''' <summary>
''' Language (T002): the SAP language key.
''' </summary>
Public Class S10_t002
    Inherits NormeLor.Any
    ''' <summary>
    ''' This Shared index is 0 until Initialize_slotindex assigns it; one call on any instance sets
    ''' it for all instances.
    ''' </summary>
    Friend Shared slotindex_spras As Integer 'Sprachenschlüssel
    Sub New()
        S10classname = "t002"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_spras = ic.IndexByName("spras")
    End Sub
    ''' <summary>
    ''' Reads and writes the slot through ic.StringByIndex unchanged.
    ''' </summary>
    Public Property spras() As String
        Get
            Return ic.StringByIndex(slotindex_spras)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spras) = value
        End Set
    End Property
End Class
