''' <summary>
''' Material record type whose DatabaseRead_maramini loads its data through an RFC database read.
''' </summary>
Public Class maramini
Inherits S10_maramini

    Public Sub DatabaseRead_maramini()

        ic.RfcDatabaseRead(True, False, "")

    End Sub

End Class
