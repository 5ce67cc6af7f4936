''' <summary>
''' For an empty konda, blanks vtext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t188t
    Inherits S10_t188t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t188t()
        If konda = "" Then
            vtext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t188t


End Class
