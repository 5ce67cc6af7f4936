Imports NormeLor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


''' <summary>
''' Compact item object that is loaded only through the generic RFC read.
''' </summary>
Public Class vbapmini2
    Inherits S10_vbapmini2


    ''' <summary>
    ''' Fills this object through the base class RFC read.
    ''' </summary>
    Public Sub DatabaseRead_vbapmini2()
        ' Code to load the object from database
        ic.RfcDatabaseRead(True, False, "")
    End Sub


End Class
