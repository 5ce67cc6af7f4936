''' <summary>
''' All behaviour comes from S10_eban.
''' </summary>
Public Class eban
    Inherits S10_eban

End Class
