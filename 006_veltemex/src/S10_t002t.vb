Imports NormeLor
''' <summary>
''' Language names (T002T).
''' </summary>
Public Class S10_t002t
    Inherits NormeLor.Any
    Sub New()
        S10classname = "t002t"
    End Sub
End Class
