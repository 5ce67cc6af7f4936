''' <summary>
''' For an empty famst, blanks ftext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t502t
    Inherits S10_t502t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t502t()
        If famst = "" Then
            ftext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t502t


End Class
