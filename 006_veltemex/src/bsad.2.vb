''' <summary>
''' All behaviour comes from S10_bsad.
''' </summary>
Public Class bsad
    Inherits S10_bsad

End Class
