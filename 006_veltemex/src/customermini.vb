''' <summary>
''' All behaviour comes from S10_customermini.
''' </summary>
Public Class customermini
    Inherits S10_customermini

End Class
