''' <summary>
''' Adds no members or overrides; all behaviour comes from S10_rfc_bapi_user_get_detail.
''' </summary>
Public Class rfc_bapi_user_get_detail
    Inherits S10_rfc_bapi_user_get_detail
End Class
