''' <summary>
''' If werks or lgort is empty, blanks lgobe and spart and marks the object in sync, then still does
''' the read.
''' </summary>
Public Class t001l
    Inherits S10_t001l

    Sub New()

    End Sub

    Public Sub DatabaseRead_t001l()
        If werks = "" OrElse lgort = "" Then
            lgobe = ""
            spart = ""
            ic.SetInSync()
        End If
        ic.RfcDatabaseRead()
    End Sub 'DatabaseRead_t001l


End Class
