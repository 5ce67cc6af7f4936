''' <summary>
''' Adds no members or overrides; all behaviour comes from S10_rfc_bapi_customer_getcontactlist.
''' </summary>
Public Class rfc_bapi_customer_getcontactlist
    Inherits S10_rfc_bapi_customer_getcontactlist
End Class
