''' <summary>
''' Adds no members; all behaviour comes from S10_versionfileinfo.
''' </summary>
Public Class versionfileinfo
    Inherits S10_versionfileinfo

End Class
