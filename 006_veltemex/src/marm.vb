''' <summary>
''' Adds no members; all behaviour comes from the S10_marm base class.
''' </summary>
Public Class marm
Inherits S10_marm

End Class
