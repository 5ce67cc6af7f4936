''' <summary>
''' Adds no members or overrides; all behaviour comes from S10_rfc_bapi_salesorder_getstatus.
''' </summary>
Public Class rfc_bapi_salesorder_getstatus
    Inherits S10_rfc_bapi_salesorder_getstatus
End Class
