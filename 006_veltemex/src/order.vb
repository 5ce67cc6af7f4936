''' <summary>
''' All behaviour comes from S10_order.
''' </summary>
Public Class order
    Inherits S10_order

End Class
