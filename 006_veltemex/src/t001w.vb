''' <summary>
''' If werks is empty, blanks name1 and marks the object in sync, but still does the read.
''' </summary>
Public Class t001w
    Inherits S10_t001w

    Sub New()

    End Sub

    Public Sub DatabaseRead_t001w()
        If werks = "" Then
            name1 = ""
            ic.SetInSync()
        End If
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t001w


End Class
