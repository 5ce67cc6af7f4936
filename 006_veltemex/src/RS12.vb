' Declares rs12 as a subclass of S10_rs12 with an empty constructor and no members of its own.
Imports S10CISaddon
Public Class rs12
    Inherits S10_rs12
    Sub New()

    End Sub

End Class
