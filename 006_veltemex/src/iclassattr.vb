''' <summary>
''' All behaviour comes from S10_iclassattr.
''' </summary>
Public Class iclassattr
    Inherits S10_iclassattr

End Class
