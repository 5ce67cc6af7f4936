''' <summary>
''' All behaviour comes from S10_komv.
''' </summary>
Public Class komv
    Inherits S10_komv

End Class
