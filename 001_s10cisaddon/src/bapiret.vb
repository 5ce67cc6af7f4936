''' <summary>
''' Empty subclass of S10_bapiret with no members of its own.
''' </summary>
Public Class bapiret
    Inherits S10_bapiret
End Class
