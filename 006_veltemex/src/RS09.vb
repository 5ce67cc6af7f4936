' Derives display fields for an absence or activity row and posts it as a confirmation in SAP GUI
' transaction IW41. The build_ methods fill output fields from the row's own fields: colors by
' activity, order number without leading zeros, HH:MM times and unit texts. calculate_ismnw turns
' a date and time range into a work amount and sets ismne to STD or MIN. confirm_absence sends
' ismne_out, so build_ismne_out has to run after calculate_ismnw so the posted unit matches the
' amount. minutes is shared by the duration and amount calculations, and enter wraps each screen
' submit so that errors are reported.
Imports S10CISaddon
Imports System.Math
Imports guinet
Imports guisess = guinet.sapguisession
Public Class rs09
    Inherits S10_rs09
    Sub New()

    End Sub

    ''' <summary>
    ''' Starts from the defaults white, gray and orange. Only a color1dic entry for "activity=" plus
    ''' the lowercased learr replaces them: it sets all three colors, and then color2dic and
    ''' hatchcolordic can override their own color. A key that is only in color2dic or hatchcolordic
    ''' is ignored.
    ''' </summary>
    Public Sub build_color()
        Me.color1 = System.Drawing.ColorTranslator.FromHtml("white").ToArgb()
        Me.color2 = System.Drawing.ColorTranslator.FromHtml("gray").ToArgb()
        Me.hatchcolor = System.Drawing.ColorTranslator.FromHtml("orange").ToArgb()
        If Me.learr = "" Then
            Exit Sub
        End If
        Dim filterfield As String = "activity=" + Me.learr.ToLower()

        Dim mycolor As System.Drawing.Color

        If remoteservice.color1dic.ContainsKey(key:=filterfield) Then

            mycolor = remoteservice.color1dic.Item(key:=filterfield)
            Me.color1 = mycolor.ToArgb()
            Me.color2 = Me.color1
            Me.hatchcolor = Me.color1

            If remoteservice.color2dic.ContainsKey(key:=filterfield) Then
                mycolor = remoteservice.color2dic.Item(key:=filterfield)
                Me.color2 = mycolor.ToArgb()
            End If

            If remoteservice.hatchcolordic.ContainsKey(key:=filterfield) Then
                mycolor = remoteservice.hatchcolordic.Item(key:=filterfield)
                Me.hatchcolor = mycolor.ToArgb()
            End If

        End If

    End Sub

    Public Sub build_aufnr_out()
        ' Strips leading zeros, so "000004711" becomes "4711". An all-zero number becomes empty.
        Me.aufnr_out = Me.aufnr.TrimStart("0")
    End Sub

    Public Sub build_isdz_out()
        ' "0730" becomes "07:30". A longer value such as "073000" keeps only hours and minutes,
        ' and anything shorter than four characters is passed through unchanged.
        If Me.isdz.Length >= 4 Then
            Me.isdz_out = Me.isdz.Substring(0, 2) + ":" + Me.isdz.Substring(2, 2)
        Else
            Me.isdz_out = Me.isdz
        End If
    End Sub

    Public Sub build_iedz_out()
        If Me.iedz.Length >= 4 Then
            Me.iedz_out = Me.iedz.Substring(0, 2) + ":" + Me.iedz.Substring(2, 2)
        Else
            Me.iedz_out = Me.iedz
        End If
    End Sub

    Public Sub build_idaur_calc()

        ' The colons are removed because minutes expects four-digit HHMM strings. For example,
        ' "07:30" to "16:00" gives 510 minutes, so idaur_calc is 8.5 hours.
        Dim mytot As Decimal = minutes(Me.isdz_sel.Replace(":", ""), Me.iedz_sel.Replace(":", ""))

        Me.idaur_calc = mytot / 60


    End Sub

    Public Sub build_ismne_out()
        Me.ismne_out = getMeasureUnit(Me.ismne, "")
    End Sub

    Public Sub build_ismne_pdf_out()

        If IsNothing(mys10cis.myoperation) = False Then
            ' Without a current operation, ismne_pdf_out keeps its previous value.
            Me.ismne_pdf_out = getMeasureUnit(Me.ismne, mys10cis.myoperation.pdf_language)
        End If
    End Sub


    Public Sub confirm_absence(myaufnr As String, myvornr As String, mypernr As String)

        Dim mysess As guinet.sapguisession = saplogon()
        Dim mysdia As New sapdialog()

        ' The /N prefix starts IW41 from whatever screen the session is on.
        mysess.Enter("/NIW41")

        mysdia.check_element("CORUF-AUFNR", "")

        mysess.SetField("CORUF-AUFNR", myaufnr)
        mysess.SetField("CORUF-VORNR", myvornr)

        ' If the first screen fails, the GUI session is closed before the exception is rethrown to
        ' the caller.
        Try
            enter("")
        Catch
            QuitSapgui()
            Throw
        End Try

        mysdia.check_element("AFRUD-PERNR", "")

        mysess.SetField("AFRUD-PERNR", mypernr)
        mysess.SetField("AFRUD-LEARR", Me.learr)
        mysess.SetField("AFRUD-ISDD", Me.isdd)
        mysess.SetField("AFRUD-ISDZ", Me.isdz)
        mysess.SetField("AFRUD-ISMNW_2", decformat(Me.ismnw, "N1"))
        mysess.SetField("AFRUD-ISMNU", Me.ismne_out)

        mysess.SetField("AFRUD-IEDD", Me.iedd)
        mysess.SetField("AFRUD-IEDZ", Me.iedz)
        mysess.SetField("AFRUD-LTXA1", Me.ltxa1)

        ' Both fields are set to empty so that whatever the screen held is not posted.
        mysess.SetField("AFRUD-AUERU", "")
        mysess.SetField("AFRUD-AUSOR", "")

        Try
            enter("/11")
        Catch
            QuitSapgui()
            Throw
        End Try

        ' A screen id starting with SAPLSPO is a popup dialog. Its title is used as the error text
        ' after the session is closed.
        If mysess.ScreenId.StartsWith("SAPLSPO") = True Then
            Dim errmess As String = mysess.ScreenTitle
            QuitSapgui()
            Me.ic.ErrorMessage("", errmess)
        End If

        ' Joins message id and number. For example, id "RU" with number "163" gives "ru163", the
        ' only code reported as a saved confirmation. Any other code is shown together with its
        ' message text.
        Dim mycode As String = mysess.MessageId.ToLower().Trim() + mysess.MessageNumber.Trim()

        If mycode = "ru163" Then
            Me.ic.InfoMessage("CONFIRMATION_SAVED")
        Else
            Me.ic.InfoMessage("", mycode + " " + mysess.MessageText)
        End If

        QuitSapgui()

    End Sub
    Sub calculate_ismnw()

        ' SIS002 holds the hours of a full day and may use a decimal comma. Val needs a dot, so
        ' "7,5" becomes 7.5, which is 450 minutes.
        Dim SIS002 As String = dictionary.GetItem("/GUIXT/SIS002")

        If SIS002 = "" Then
            Me.ic.ErrorMessage("ABSENCES_MISSING_SIS002")
        End If


        Dim total_mnw As Decimal = Val(SIS002.Replace(",", ".")) * 60

        Me.ismnw = Decimal.Zero

        Dim mydate As DateTime = Me.isdd

        ' Walks every day from isdd to iedd inclusive. Codes A1 and A2 add half a day for each day
        ' and A3 adds a full day. Otherwise the first day counts from isdz to 16:00, middle days
        ' count full and the last day counts from 07:00 to iedz. For example, with SIS002 "8",
        ' Monday 09:00 to Wednesday 12:00 gives 420 + 480 + 300 = 1200 minutes.
        While mydate <= Me.iedd

            Select Case Me.isdz_sel
                Case "A1"
                    Me.ismnw += (total_mnw / 2)
                Case "A2"
                    Me.ismnw += (total_mnw / 2)
                Case "A3"
                    Me.ismnw += total_mnw

                Case Else
                    If mydate = Me.isdd And mydate = Me.iedd Then
                        Me.ismnw += minutes(Me.isdz, Me.iedz)
                    End If
                    If mydate = Me.isdd And mydate < Me.iedd Then
                        Me.ismnw += minutes(Me.isdz, "1600")
                    End If
                    If mydate > Me.isdd And mydate < Me.iedd Then
                        Me.ismnw += total_mnw
                    End If
                    If mydate > Me.isdd And mydate = Me.iedd Then
                        Me.ismnw += minutes("0700", Me.iedz)
                    End If
            End Select

            mydate = mydate.AddDays(1)

        End While

        ' A whole multiple of 6 minutes is a whole tenth of an hour, which fits the N1 format used
        ' when posting, so it is stored in hours. For example, 1200 minutes becomes 20 STD, while
        ' 1201 stays 1201 MIN.
        If ((Convert.ToInt64(Me.ismnw) \ 6) * 6) = Me.ismnw Then
            Me.ismnw = Me.ismnw / 60
            Me.ismne = "STD"
        Else
            Me.ismne = "MIN"
        End If

    End Sub

    ''' <summary>
    ''' Converts each HHMM string to minutes since midnight and returns the difference. Both strings
    ''' must be exactly four characters, and the end must not be before the start.
    ''' </summary>
    Function minutes(t1 As String, t2 As String) As Decimal
        If t1.Length <> 4 Then
            Me.ic.ErrorMessage("", "Invalid time: " + t1)
        End If
        If t2.Length <> 4 Then
            Me.ic.ErrorMessage("", "Invalid time: " + t2)
        End If
        Dim i1 As Decimal = CDec(t1.Substring(0, 2)) * 60 + CDec(t1.Substring(2))
        Dim i2 As Decimal = CDec(t2.Substring(0, 2)) * 60 + CDec(t2.Substring(2))
        If i2 < i1 Then
            Me.ic.ErrorMessage("", "Invalid time interval: " + t1 + " " + t2)
        End If
        Return i2 - i1
    End Function

    Sub enter(Optional fcode As String = "")
        Dim mysess As sapguisession = veltemex.sapgui
        Dim message As String = ""
        ' When the submit fails, the session is sent back with /N before the message is reported.
        If mysess.Enter(fcode, True, True, True, message) = False Then
            Dim last_tcode As String = CType(CType(mysess.GuiSession, SAPFEWSELib.ISapSessionTarget).Info, SAPFEWSELib.ISapSessionInfoTarget).Transaction
            mysess.Enter("/N")
            Me.ic.ErrorMessage("", message)
        End If
    End Sub

End Class
