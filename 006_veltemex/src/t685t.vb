''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t685t
    Inherits S10_t685t

    Sub New()
    End Sub


    Public Sub DatabaseRead_t685t()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t685t


End Class
