''' <summary>
''' All behaviour comes from S10_offerconditions.
''' </summary>
Public Class offerconditions
    Inherits S10_offerconditions

End Class
