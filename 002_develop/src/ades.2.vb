''' <summary>
''' One attribute description of a class, as the host's S10getclassattributes fills it in. Adds
''' nothing to its base type.
''' </summary>
Public Class ades
    Inherits S10_ades

End Class
