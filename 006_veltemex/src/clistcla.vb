''' <summary>
''' Declares no members of its own; everything is inherited from S10_clistcla.
''' </summary>
Public Class clistcla
    Inherits S10_clistcla

End Class
