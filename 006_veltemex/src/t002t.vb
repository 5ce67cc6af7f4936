''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t002t
    Inherits S10_t002t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t002t()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t002t


End Class
