' Empty subclass of S10_addonprintofferposition, adding no members of its own.
Imports NormeLor
Public Class addonprintofferposition
    Inherits S10_addonprintofferposition

End Class
