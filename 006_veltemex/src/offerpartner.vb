''' <summary>
''' All behaviour comes from S10_offerpartner.
''' </summary>
Public Class offerpartner
    Inherits S10_offerpartner

End Class
