' Declares s001display as a subclass of S10_s001display with an empty constructor and no members
' of its own.
Imports S10CISaddon
Imports System.Math
Imports guinet
Imports guisess = guinet.sapguisession

Public Class s001display
    Inherits S10_s001display

    Sub New()

    End Sub


End Class
