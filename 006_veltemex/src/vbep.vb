' Declares vbep as S10_vbep with no members of its own.
Imports NormeLor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class vbep
    Inherits S10_vbep

End Class
