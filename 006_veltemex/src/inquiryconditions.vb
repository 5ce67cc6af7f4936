''' <summary>
''' All behaviour comes from S10_inquiryconditions.
''' </summary>
Public Class inquiryconditions
    Inherits S10_inquiryconditions

End Class
