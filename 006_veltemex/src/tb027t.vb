''' <summary>
''' For an empty marst, blanks bez20 and marks the object in sync; otherwise reads via RFC.
''' </summary>
Public Class tb027t
    Inherits S10_tb027t

    Sub New()

    End Sub

    Public Sub DatabaseRead_tb027t()
        If marst = "" Then
            bez20 = ""
            ic.SetInSync()
        Else
            ic.RfcDatabaseRead()
        End If
    End Sub 'DatabaseRead_tb027t


End Class
