''' <summary>
''' All behaviour comes from S10_cvtext.
''' </summary>
Public Class cvtext
    Inherits S10_cvtext

End Class
