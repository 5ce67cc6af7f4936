''' <summary>
''' All behaviour comes from S10_debitor.
''' </summary>
Public Class debitor
    Inherits S10_debitor

End Class
