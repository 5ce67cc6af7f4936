''' <summary>
''' Subclass of S10_t356_t with an empty constructor and no added behaviour.
''' </summary>
Public Class t356_t
    Inherits S10_t356_t

    Sub New()

    End Sub


End Class
