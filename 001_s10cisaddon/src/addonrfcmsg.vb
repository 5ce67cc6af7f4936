' Empty subclass of S10_addonrfcmsg, adding no members of its own.
Imports NormeLor
Public Class addonrfcmsg
    Inherits S10_addonrfcmsg

End Class
