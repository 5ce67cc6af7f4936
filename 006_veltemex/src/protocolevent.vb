''' <summary>
''' All behaviour comes from S10_protocolevent.
''' </summary>
Public Class protocolevent
    Inherits S10_protocolevent

End Class
