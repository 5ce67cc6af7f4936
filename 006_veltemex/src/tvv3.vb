''' <summary>
''' Adds nothing to S10_tvv3, so all of its members are inherited from that class.
''' </summary>
Public Class tvv3
    Inherits S10_tvv3

End Class
