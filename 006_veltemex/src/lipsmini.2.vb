''' <summary>
''' Delivery item (LIPS) with the fields the complaint form takes over.
''' </summary>
Public Class lipsmini
    Inherits S10_lipsmini

    ''' <summary>
    ''' Loads the delivery item (keys vbeln, posnr) through the generic RFC read.
    ''' </summary>
    Public Sub DatabaseRead_lipsmini()
        ic.RfcDatabaseRead(True, False, "")
    End Sub

End Class
