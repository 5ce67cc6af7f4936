''' <summary>
''' All behaviour comes from S10_archivedocument.
''' </summary>
Public Class archivedocument
    Inherits S10_archivedocument

End Class
