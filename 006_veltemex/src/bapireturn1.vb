''' <summary>
''' All behaviour comes from S10_bapireturn1.
''' </summary>
Public Class bapireturn1
    Inherits S10_bapireturn1

End Class
