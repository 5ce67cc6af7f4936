''' <summary>
''' All behaviour comes from S10_knvv.
''' </summary>
Public Class knvv
    Inherits S10_knvv

End Class
