''' <summary>
''' For an empty pafkt, blanks bez30 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tb913
    Inherits S10_tb913

    Sub New()

    End Sub

    Public Sub DatabaseRead_tb913()
        If pafkt = "" Then
            bez30 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tb913


End Class
