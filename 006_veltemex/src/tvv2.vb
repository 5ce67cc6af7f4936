''' <summary>
''' Adds nothing to S10_tvv2, so all of its members are inherited from that class.
''' </summary>
Public Class tvv2
    Inherits S10_tvv2

End Class
