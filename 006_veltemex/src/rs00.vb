''' <summary>
''' Adds no members or overrides, so all behaviour comes from S10_rs00.
''' </summary>
Public Class rs00
    Inherits S10_rs00
End Class
