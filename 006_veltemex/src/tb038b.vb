''' <summary>
''' Subclass of S10_tb038b with an empty constructor and no added behaviour.
''' </summary>
Public Class tb038b
    Inherits S10_tb038b


    Sub New()

    End Sub



End Class
