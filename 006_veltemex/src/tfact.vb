''' <summary>
''' For an empty ident, blanks ltext and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tfact
    Inherits S10_tfact

    Sub New()

    End Sub


    Public Sub DatabaseRead_tfact()
        If ident = "" Then
            ltext = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tfact
End Class
