''' <summary>
''' All behaviour comes from S10_prodrevenue.
''' </summary>
Public Class prodrevenue
    Inherits S10_prodrevenue

End Class
