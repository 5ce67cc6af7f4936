''' <summary>
''' Reads its record with RfcDatabaseRead, with no check on the key first.
''' </summary>
Public Class tbslt
    Inherits S10_tbslt

    Sub New()

    End Sub

    Public Sub DatabaseRead_tbslt()

        ic.RfcDatabaseRead()

    End Sub 'DatabaseRead_tbslt


End Class
