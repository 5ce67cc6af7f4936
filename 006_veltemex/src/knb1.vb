''' <summary>
''' All behaviour comes from S10_knb1.
''' </summary>
Public Class knb1
    Inherits S10_knb1

End Class
