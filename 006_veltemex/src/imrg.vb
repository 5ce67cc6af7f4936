''' <summary>
''' All behaviour comes from S10_imrg.
''' </summary>
Public Class imrg
    Inherits S10_imrg

End Class
