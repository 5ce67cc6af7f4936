''' <summary>
''' For an empty vsart, blanks bezei and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class t173t
    Inherits S10_t173t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t173t()
        If vsart = "" Then
            bezei = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t173t


End Class
