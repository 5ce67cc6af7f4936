''' <summary>
''' All behaviour comes from S10_bsid.
''' </summary>
Public Class bsid
    Inherits S10_bsid

End Class
