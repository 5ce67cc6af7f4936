''' <summary>
''' All behaviour comes from S10_knb5.
''' </summary>
Public Class knb5
    Inherits S10_knb5

End Class
