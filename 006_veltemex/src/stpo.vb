''' <summary>
''' Subclass of S10_stpo with an empty constructor and no added behaviour.
''' </summary>
Public Class stpo
    Inherits S10_stpo

    Sub New()

    End Sub


End Class
