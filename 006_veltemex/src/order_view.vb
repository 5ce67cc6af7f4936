''' <summary>
''' All behaviour comes from S10_order_view.
''' </summary>
Public Class order_view
    Inherits S10_order_view

End Class
