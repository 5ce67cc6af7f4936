' Declares rs08 as a subclass of S10_rs08 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs08
    Inherits S10_rs08
    Sub New()

    End Sub
End Class
