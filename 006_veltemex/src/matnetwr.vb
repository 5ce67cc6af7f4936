''' <summary>
''' All behaviour comes from S10_matnetwr.
''' </summary>
Public Class matnetwr
    Inherits S10_matnetwr

End Class
