''' <summary>
''' For an empty paauth, blanks bez20 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tb915
    Inherits S10_tb915

    Sub New()

    End Sub

    Public Sub DatabaseRead_tb915()
        If paauth = "" Then
            bez20 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tb915


End Class
