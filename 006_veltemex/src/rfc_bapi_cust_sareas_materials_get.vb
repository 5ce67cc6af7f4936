''' <summary>
''' Adds no members or overrides; all behaviour comes from S10_rfc_bapi_cust_sareas_materials_get.
''' </summary>
Public Class rfc_bapi_cust_sareas_materials_get
    Inherits S10_rfc_bapi_cust_sareas_materials_get
End Class
