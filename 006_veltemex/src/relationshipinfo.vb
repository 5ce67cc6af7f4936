''' <summary>
''' All behaviour comes from S10_relationshipinfo.
''' </summary>
Public Class relationshipinfo
    Inherits S10_relationshipinfo

End Class
