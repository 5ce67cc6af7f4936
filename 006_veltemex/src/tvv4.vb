''' <summary>
''' Adds nothing to S10_tvv4, so all of its members are inherited from that class.
''' </summary>
Public Class tvv4
    Inherits S10_tvv4

End Class
