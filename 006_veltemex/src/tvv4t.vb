''' <summary>
''' A blank kvgr4 empties bezei and calls ic.SetInSync(True) instead of ic.RfcDatabaseRead.
''' </summary>
Public Class tvv4t
    Inherits S10_tvv4t

    Public Sub DatabaseRead_tvv4t()
        If Me.kvgr4 = "" Then
            Me.bezei = ""
            ic.SetInSync(True)

        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub
End Class
