' Declares rs04 as a subclass of S10_rs04 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs04
    Inherits S10_rs04
    Sub New()

    End Sub
End Class
