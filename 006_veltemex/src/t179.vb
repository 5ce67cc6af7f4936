''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t179
    Inherits S10_t179

    Sub New()

    End Sub

    Public Sub DatabaseRead_t179()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t179


End Class
