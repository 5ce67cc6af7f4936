''' <summary>
''' All behaviour comes from S10_bapisdbusi.
''' </summary>
Public Class bapisdbusi
    Inherits S10_bapisdbusi

End Class
