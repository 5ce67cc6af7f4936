' Empty subclass of S10_addonsimplestring, adding no members of its own.
Imports NormeLor
Public Class addonsimplestring
    Inherits S10_addonsimplestring

End Class
