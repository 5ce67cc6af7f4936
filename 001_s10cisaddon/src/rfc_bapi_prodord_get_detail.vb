''' <summary>
''' Empty subclass of S10_rfc_bapi_prodord_get_detail; S10_addon.rfc_prodorder casts to this type.
''' </summary>
Public Class rfc_bapi_prodord_get_detail
    Inherits S10_rfc_bapi_prodord_get_detail
End Class
