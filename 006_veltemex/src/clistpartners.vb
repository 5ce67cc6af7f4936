''' <summary>
''' Declares no members of its own; everything is inherited from S10_clistpartners.
''' </summary>
Public Class clistpartners
    Inherits S10_clistpartners
End Class
