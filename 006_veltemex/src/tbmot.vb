''' <summary>
''' Subclass of S10_tbmot with an empty constructor and no added behaviour.
''' </summary>
Public Class tbmot
    Inherits S10_tbmot

    Sub New()

    End Sub


End Class
