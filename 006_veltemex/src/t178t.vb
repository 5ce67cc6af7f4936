''' <summary>
''' For an empty kondm, blanks vtext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t178t
    Inherits S10_t178t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t178t()
        If kondm = "" Then
            vtext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t178t


End Class
