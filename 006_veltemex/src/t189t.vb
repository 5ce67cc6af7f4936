''' <summary>
''' For an empty pltyp, blanks ptext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t189t
    Inherits S10_t189t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t189t()
        If pltyp = "" Then
            ptext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t189t


End Class
