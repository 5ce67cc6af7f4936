' Subclasses S10_tj02t, adding one parameterless method that performs no work.
Imports NormeLor
Public Class tj02t
    Inherits S10_tj02t

''' <summary>
''' Calling this has no effect.
''' </summary>
Sub DatabaseRead_tj02t()

End Sub
End Class
