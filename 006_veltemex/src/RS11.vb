' Fills display fields for rs11: material and reservation numbers without leading zeros, and the
' unit mapped through getMeasureUnit with no language.
Imports S10CISaddon
Imports System.Math
Imports guinet
Imports guisess = guinet.sapguisession
Public Class rs11
    Inherits S10_rs11
    Sub New()

    End Sub
    Public Sub build_matnr_out()
        Me.matnr_out = Me.matnr.TrimStart("0")
    End Sub
    Public Sub build_rsnum_out()
        Me.rsnum_out = Me.rsnum.TrimStart("0")
    End Sub
    Public Sub build_meins_out()
        Me.meins_out = getMeasureUnit(Me.meins, "")
    End Sub
End Class
