' Declares rs03 as a subclass of S10_rs03 with an empty constructor and no members of its own.
Imports S10CISaddon

Public Class rs03
    Inherits S10_rs03
    Sub New()

    End Sub

End Class
