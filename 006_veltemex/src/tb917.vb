''' <summary>
''' For an empty pavip, blanks bez20 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tb917
    Inherits S10_tb917

    Sub New()

    End Sub

    Public Sub DatabaseRead_tb917()
        If pavip = "" Then
            bez20 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tb917


End Class
