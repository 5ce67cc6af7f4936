''' <summary>
''' All behaviour comes from S10_qpct.
''' </summary>
Public Class qpct
    Inherits S10_qpct

End Class
