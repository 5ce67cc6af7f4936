''' <summary>
''' For an empty abtnr, blanks bez20 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tb911
    Inherits S10_tb911

    Sub New()

    End Sub

    Public Sub DatabaseRead_tb911()
        If abtnr = "" Then
            bez20 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tb911


End Class
