''' <summary>
''' For an empty bsark, blanks vtext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t176t
    Inherits S10_t176t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t176t()
        If bsark = "" Then
            vtext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t176t


End Class
