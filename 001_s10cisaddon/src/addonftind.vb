' Empty subclass; all eight fields come unchanged from S10_addonftind.
Imports NormeLor
Public Class addonftind
    Inherits S10_addonftind

End Class
