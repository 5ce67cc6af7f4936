''' <summary>
''' Material text (MAKT) in one language.
''' </summary>
Public Class makt
    Inherits S10_makt

    ''' <summary>
    ''' Reads the text over RFC; without a material the text is empty.
    ''' </summary>
    Public Sub DatabaseRead_makt()
        If matnr = "" Then
            maktx = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub

End Class
