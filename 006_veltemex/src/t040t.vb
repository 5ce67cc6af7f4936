''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t040t
    Inherits S10_t040t


    Sub New()

    End Sub


    Public Sub DatabaseRead_t040t()

        ic.RfcDatabaseRead()

    End Sub 'DatabaseRead_t040t


End Class
