' Declares com_code_f4, which adds no members and takes all of its behaviour from S10_com_code_f4.
Imports s10cisaddon.veltemex

Public Class com_code_f4
    Inherits S10_com_code_f4
End Class
