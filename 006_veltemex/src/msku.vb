''' <summary>
''' All behaviour comes from S10_msku.
''' </summary>
Public Class msku
    Inherits S10_msku

End Class
