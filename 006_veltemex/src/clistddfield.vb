''' <summary>
''' Declares no members of its own; everything is inherited from S10_clistddfield.
''' </summary>
Public Class clistddfield
    Inherits S10_clistddfield

End Class
