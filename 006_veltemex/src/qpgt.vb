''' <summary>
''' All behaviour comes from S10_qpgt.
''' </summary>
Public Class qpgt
    Inherits S10_qpgt

End Class
