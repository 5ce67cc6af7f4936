''' <summary>
''' All behaviour comes from S10_knvp.
''' </summary>
Public Class knvp
    Inherits S10_knvp

End Class
