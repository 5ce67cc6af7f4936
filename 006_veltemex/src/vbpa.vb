' Declares vbpa as S10_vbpa with no members of its own.
Imports NormeLor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class vbpa
    Inherits S10_vbpa

End Class
