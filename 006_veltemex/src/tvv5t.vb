''' <summary>
''' A blank kvgr5 empties bezei and calls ic.SetInSync(True) instead of ic.RfcDatabaseRead.
''' </summary>
Public Class tvv5t
    Inherits S10_tvv5t

    Public Sub DatabaseRead_tvv5t()
        If Me.kvgr5 = "" Then
            Me.bezei = ""
            ic.SetInSync(True)

        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub
End Class
