''' <summary>
''' For an empty msehi, blanks mseh3 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t006a
    Inherits S10_t006a

    Sub New()

    End Sub

    Public Sub DatabaseRead_t006a()
        If msehi = "" Then
            mseh3 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t006a


End Class
