''' <summary>
''' All behaviour comes from S10_bapisdstat.
''' </summary>
Public Class bapisdstat
    Inherits S10_bapisdstat

End Class
