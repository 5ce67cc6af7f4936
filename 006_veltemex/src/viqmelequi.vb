''' <summary>
''' Declares viqmelequi as a subclass of S10_viqmelequi, adding no members.
''' </summary>
Public Class viqmelequi
    Inherits S10_viqmelequi

End Class
