' Declares consignment, which adds no members and takes all of its behaviour from S10_consignment.
Imports s10cisaddon.veltemex

Public Class consignment
    Inherits S10_consignment
End Class
