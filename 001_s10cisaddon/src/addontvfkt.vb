' Empty subclass of S10_addontvfkt, adding no members of its own.
Imports NormeLor
Public Class addontvfkt
    Inherits S10_addontvfkt

End Class
