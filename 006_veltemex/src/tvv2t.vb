''' <summary>
''' A blank kvgr2 empties bezei and calls ic.SetInSync(True) instead of ic.RfcDatabaseRead.
''' </summary>
Public Class tvv2t
    Inherits S10_tvv2t

    Public Sub DatabaseRead_tvv2t()
        If Me.kvgr2 = "" Then
            Me.bezei = ""
            ic.SetInSync(True)

        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub
End Class
