''' <summary>
''' Declares vperson as a subclass of S10_vperson, with no members of its own.
''' </summary>
Public Class vperson
    Inherits S10_vperson

End Class
