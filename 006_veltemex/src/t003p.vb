''' <summary>
''' For an empty auart, blanks txt and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t003p
    Inherits S10_t003p

    Sub New()

    End Sub

    Public Sub DatabaseRead_t003p()
        If auart = "" Then
            txt = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t003p

End Class
