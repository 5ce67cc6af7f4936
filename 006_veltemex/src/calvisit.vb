' Derives startdate and enddate as yyyy-MM-dd HH:mm:00 text from the date and time slots, and
' derives cssclass from ktast and the flags.
Option Strict Off
Imports System.Drawing.Color
Imports System.Web.HttpUtility


Public Class calvisit
    Inherits S10_calvisit


    Public Sub build_startdate()
        startdate = ktabg.ToString("yyyy-MM-dd") + " " + ktabt.Substring(0, 2) + ":" + ktabt.Substring(2, 2) + ":00"
    End Sub

    Public Sub build_enddate()
        ' Equal times mean a one-hour default. For "2315" the hour becomes 24, which wraps to
        ' "0015" and moves ktaen a day on. Both are written back, so repeat calls add nothing.
        If ktaet = ktabt Then ' der Kunde hat keine Endezeit eingegeben...
            Dim endhour As Integer = CInt(ktabt.Substring(0, 2)) + 1
            If endhour = 24 Then
                endhour = 0
                ktaen = ktaen.AddDays(1)
            End If
            ktaet = endhour.ToString("00") + ktaet.Substring(2)
        End If
        enddate = ktaen.ToString("yyyy-MM-dd") + " " + ktaet.Substring(0, 2) + ":" + ktaet.Substring(2, 2) + ":00"
    End Sub

    Public Sub build_cssclass()
        Dim a As String = ktast.TrimStart("0"c)
        Dim b As String = ktaer.TrimStart("0"c)
        If a = "" Then a = "0"
        ' Later flags win: holiday over new over changed. ktast "0003" gives ciscal-3.
        cssclass = "ciscal-" + a
        If is_changed Then cssclass = "ciscal-mod"
        If is_new Then cssclass = "ciscal-new"
        If is_holiday Then cssclass = "ciscal-hol"
    End Sub

End Class
