''' <summary>
''' All behaviour comes from S10_orderconditions.
''' </summary>
Public Class orderconditions
    Inherits S10_orderconditions

End Class
