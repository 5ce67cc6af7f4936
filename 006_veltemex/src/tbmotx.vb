''' <summary>
''' For an empty bemot, blanks bemot_txt and marks the object in sync; otherwise sets spras to the
''' session language, then reads.
''' </summary>
Public Class tbmotx
    Inherits S10_tbmotx

    Sub New()
    End Sub

    Public Sub DatabaseRead_tbmotx()
        If bemot = "" Then
            bemot_txt = ""
            ic.SetInSync()
        Else
            spras = ic.Session.SAPLanguageInt
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tbmotx


End Class
