' Empty subclass; inherits aufnr, kdauf and kdpos from S10_addonaufk unchanged.
Imports NormeLor
Public Class addonaufk
    Inherits S10_addonaufk

End Class
