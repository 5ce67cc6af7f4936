' Declares rs07 as a subclass of S10_rs07 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs07
    Inherits S10_rs07
    Sub New()

    End Sub
End Class
