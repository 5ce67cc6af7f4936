''' <summary>
''' A blank kvgr3 empties bezei and calls ic.SetInSync(True) instead of ic.RfcDatabaseRead.
''' </summary>
Public Class tvv3t
    Inherits S10_tvv3t

    Public Sub DatabaseRead_tvv3t()
        If Me.kvgr3 = "" Then
            Me.bezei = ""
            ic.SetInSync(True)

        Else
            ic.RfcDatabaseRead(True, False, "")
        End If
    End Sub
End Class
