''' <summary>
''' Empty subclass of S10_bapi_order_component with no members of its own.
''' </summary>
Public Class bapi_order_component
    Inherits S10_bapi_order_component
End Class
