''' <summary>
''' All behaviour comes from S10_pdfdocument.
''' </summary>
Public Class pdfdocument
    Inherits S10_pdfdocument

End Class
