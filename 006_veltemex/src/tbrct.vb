''' <summary>
''' Subclass of S10_tbrct with an empty constructor and no added behaviour.
''' </summary>
Public Class tbrct
    Inherits S10_tbrct

    Sub New()

    End Sub

End Class
