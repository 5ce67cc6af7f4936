''' <summary>
''' Empty subclass of S10_bapi_order_operation1 with no members of its own.
''' </summary>
Public Class bapi_order_operation1
    Inherits S10_bapi_order_operation1
End Class
