''' <summary>
''' Empty subclass of S10_bapi_pp_order_objects with no members of its own.
''' </summary>
Public Class bapi_pp_order_objects
    Inherits S10_bapi_pp_order_objects
End Class
