''' <summary>
''' Subclass of S10_stko with an empty constructor and no added behaviour.
''' </summary>
Public Class stko
    Inherits S10_stko

    Sub New()

    End Sub


End Class
