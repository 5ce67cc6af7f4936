''' <summary>
''' All behaviour comes from S10_knc1period.
''' </summary>
Public Class knc1period
    Inherits S10_knc1period

End Class
