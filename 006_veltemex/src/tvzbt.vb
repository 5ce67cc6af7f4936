''' <summary>
''' A blank zterm empties vtext and calls ic.SetInSync(True) instead of ic.RfcDatabaseRead.
''' </summary>
Public Class tvzbt
    Inherits S10_tvzbt

    Public Sub DatabaseRead_tvzbt()
        If Me.zterm = "" Then
            Me.vtext = ""
            ic.SetInSync(True)

        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub
End Class
