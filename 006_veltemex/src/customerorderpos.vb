''' <summary>
''' All behaviour comes from S10_customerorderpos.
''' </summary>
Public Class customerorderpos
    Inherits S10_customerorderpos

End Class
