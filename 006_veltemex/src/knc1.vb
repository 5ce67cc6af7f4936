''' <summary>
''' All behaviour comes from S10_knc1.
''' </summary>
Public Class knc1
    Inherits S10_knc1

End Class
