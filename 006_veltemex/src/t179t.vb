''' <summary>
''' For an empty prodh, blanks vtext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t179t
    Inherits S10_t179t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t179t()
        If prodh = "" Then
            vtext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t179t


End Class
