' Declares rs05 as a subclass of S10_rs05 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs05
    Inherits S10_rs05
    Sub New()

    End Sub
End Class
