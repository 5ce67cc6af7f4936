''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t002
    Inherits S10_t002

    Sub New()

    End Sub

    Public Sub DatabaseRead_t002()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t002


End Class
