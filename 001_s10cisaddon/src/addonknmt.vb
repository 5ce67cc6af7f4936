' Empty subclass of S10_addonknmt, adding no members of its own.
Imports NormeLor
Public Class addonknmt
    Inherits S10_addonknmt

End Class
