''' <summary>
''' For an empty matkl, blanks wgbez and wgbez60 and marks the object in sync; otherwise reads via
''' RFC.
''' </summary>
Public Class t023t
    Inherits S10_t023t

    Sub New()

    End Sub

    Public Sub DatabaseRead_t023t()
        If matkl = "" Then
            wgbez = ""
            wgbez60 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_t023t


End Class
