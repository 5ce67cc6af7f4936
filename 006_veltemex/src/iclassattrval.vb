''' <summary>
''' All behaviour comes from S10_iclassattrval.
''' </summary>
Public Class iclassattrval
    Inherits S10_iclassattrval

End Class
