''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t001
    Inherits S10_t001

    Sub New()

    End Sub

    Public Sub DatabaseRead_t001()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t001


End Class
