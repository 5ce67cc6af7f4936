''' <summary>
''' All behaviour comes from S10_knkk.
''' </summary>
Public Class knkk
    Inherits S10_knkk

End Class
