''' <summary>
''' All behaviour comes from S10_bapireturn.
''' </summary>
Public Class bapireturn
    Inherits S10_bapireturn

End Class
