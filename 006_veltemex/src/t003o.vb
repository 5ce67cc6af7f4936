''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class t003o
    Inherits S10_t003o

    Sub New()

    End Sub

    Public Sub DatabaseRead_t003o()
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t003o

End Class
