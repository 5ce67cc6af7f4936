Public Class t005
    Inherits S10_t005

    Sub New()

    End Sub

    Public Sub DatabaseRead_t005()

        ' if there's no translation for a country in session language
        ' fall back on english 
        If Not ic.RfcDatabaseRead() Then
            ' spras stays "E" on this object after the English fallback.
            spras = "E"
            ic.RfcDatabaseRead()
        End If

    End Sub 'DatabaseRead_t005


End Class
