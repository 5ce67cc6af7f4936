' Empty subclass of S10_addonqmel, adding no members of its own.
Imports NormeLor
Public Class addonqmel
    Inherits S10_addonqmel

End Class
