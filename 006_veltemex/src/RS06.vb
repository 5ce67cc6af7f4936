' Declares rs06 as a subclass of S10_rs06 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs06
    Inherits S10_rs06
    Sub New()

    End Sub
End Class
