''' <summary>
''' All behaviour comes from S10_customerordermsg.
''' </summary>
Public Class customerordermsg
    Inherits S10_customerordermsg

End Class
