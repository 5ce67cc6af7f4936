''' <summary>
''' Adds no members; all behaviour comes from the S10_mard base class.
''' </summary>
Public Class mard
Inherits S10_mard

End Class
