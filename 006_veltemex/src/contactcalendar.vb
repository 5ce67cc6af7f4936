' Fills telf1_out and telfm_out from telf1 and telfm through contact.full_phone_number_out and
' contact.mobile_phone_number_out.
Option Strict Off
Imports System.Web.HttpUtility


Public Class contactcalendar
    Inherits S10_contactcalendar

    Public Sub build_telf1_out()
        telf1_out = contact.full_phone_number_out(telf1)
    End Sub

    Public Sub build_telfm_out()
        telfm_out = contact.mobile_phone_number_out(telfm)
    End Sub

End Class
