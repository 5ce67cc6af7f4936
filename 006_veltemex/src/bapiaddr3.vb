''' <summary>
''' All behaviour comes from S10_bapiaddr3.
''' </summary>
Public Class bapiaddr3
    Inherits S10_bapiaddr3

End Class
