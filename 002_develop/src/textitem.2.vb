''' <summary>
''' Adds nothing to S10_textitem; textelements creates one per file line.
''' </summary>
Public Class textitem
    Inherits S10_textitem

End Class
