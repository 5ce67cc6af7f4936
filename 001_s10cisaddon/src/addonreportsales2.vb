' Empty subclass of S10_addonreportsales2, adding no members of its own.
Imports NormeLor
Public Class addonreportsales2
    Inherits S10_addonreportsales2

End Class
