''' <summary>
''' All behaviour comes from S10_bapisdhd.
''' </summary>
Public Class bapisdhd
    Inherits S10_bapisdhd

End Class
