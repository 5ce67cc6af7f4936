''' <summary>
''' All behaviour comes from S10_personsearch.
''' </summary>
Public Class personsearch
    Inherits S10_personsearch

End Class
