''' <summary>
''' Adds nothing to S10_tvv5, so all of its members are inherited from that class.
''' </summary>
Public Class tvv5
    Inherits S10_tvv5

End Class
