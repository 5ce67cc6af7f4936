''' <summary>
''' All behaviour comes from S10_bapi_salesorder_getlist.
''' </summary>
Public Class bapi_salesorder_getlist
    Inherits S10_bapi_salesorder_getlist

End Class
