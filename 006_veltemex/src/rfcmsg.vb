''' <summary>
''' Adds no members or overrides, so all behaviour comes from S10_rfcmsg.
''' </summary>
Public Class rfcmsg
    Inherits S10_rfcmsg
End Class
