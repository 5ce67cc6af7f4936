' Empty subclass of S10_addonprintoffer, adding no members of its own.
Imports NormeLor
Public Class addonprintoffer
    Inherits S10_addonprintoffer

End Class
