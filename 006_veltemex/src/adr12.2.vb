''' <summary>
''' All behaviour comes from S10_adr12.
''' </summary>
Public Class adr12
    Inherits S10_adr12

End Class
