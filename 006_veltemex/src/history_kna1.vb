''' <summary>
''' All behaviour comes from S10_history_kna1.
''' </summary>
Public Class history_kna1
    Inherits S10_history_kna1

End Class
