''' <summary>
''' Adds no members or overrides; all behaviour comes from S10_rfc_bapisdorder_getdetailedlist.
''' </summary>
Public Class rfc_bapisdorder_getdetailedlist
    Inherits S10_rfc_bapisdorder_getdetailedlist
End Class
