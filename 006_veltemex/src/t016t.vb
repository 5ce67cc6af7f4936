''' <summary>
''' For an empty brsch, blanks brtxt and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t016t
    Inherits S10_t016t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t016t()
        If brsch = "" Then
            brtxt = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t016t


End Class
