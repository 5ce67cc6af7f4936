''' <summary>
''' All behaviour comes from S10_eina.
''' </summary>
Public Class eina
    Inherits S10_eina

End Class
