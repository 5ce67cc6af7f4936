''' <summary>
''' All behaviour comes from S10_attachment.
''' </summary>
Public Class attachment
    Inherits S10_attachment

End Class
