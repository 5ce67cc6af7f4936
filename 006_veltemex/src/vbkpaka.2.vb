''' <summary>
''' Builds display strings and HTML fragments for one record from its own fields, its linked lookup
''' records and localized message texts. Each method fills exactly one output field: a clickable
''' customer button, the customer name, a formatted time, the texts for three coded fields, an
''' administrative data table and a combined status line. The methods read state but do not change
''' it apart from their own output field. None of them depends on another having run first.
''' </summary>
Class vbkpaka
    Inherits S10_vbkpaka
    Public Sub build_kunnr_string()
        ' The onclick and ontouchstart handlers are identical, so mouse and touch both send
        ' select_kunnr with the full kunde value. The label drops leading zeros, so "0000012345"
        ' shows as "12345". A loading message follows the button.
        kunnr_string = "<button type='button' class='customerlink' " &
            " onclick='if (S10Busy(this,event)) return false; this.className=""customerlinkactive""; get_sessionobject().click_sound(); set_session_variable(""SelectedMycustomer"", this);S10Apply(""select_kunnr"",""" & kunde & """);return false;'" &
            "  ontouchstart='if (S10Busy(this,event)) return false; this.className=""customerlinkactive""; get_sessionobject().click_sound(); set_session_variable(""SelectedMycustomer"", this);S10Apply(""select_kunnr"",""" & kunde & """);return false;'" &
            ">" & kunde.TrimStart("0"c) & "</button>" & "<div class='processingmessage'>" & ic.MessageText("INFO_MONITOR_LOADING") & "</div>"
    End Sub
    Public Sub build_kunnr_name1()
        ' This is a linear search over all customers, and the first match wins. If no customer
        ' matches, kunnr_name1 keeps whatever value it held before.
        For Each customer As mycustomer In mys10cis.mycustomers_all
            If customer.kunnr = kunde Then
                kunnr_name1 = customer.name1
                Exit For
            End If
        Next
    End Sub
    Public Sub build_ktabt_out()
        ' Pads the value to six digits and keeps the first four as hours and minutes, dropping the
        ' seconds. For example, "93000" becomes "093000" and then "09:30". A value longer than six
        ' characters is not cut by PadLeft, so its first four characters are used.
        Dim s As String = ktabt.PadLeft(6, "0"c)
        ktabt_out = s.Substring(0, 2) & ":" & s.Substring(2, 2)
    End Sub
    Public Sub build_ktagr_out()
        ' A missing link yields an empty text instead of failing. The ktast and ktaer builders
        ' below follow the same pattern with their own lookup types.
        Dim tvc2t As tvc2t = Me.Slot.ktagr.Link
        If tvc2t Is Nothing Then
            ktagr_out = ""
        Else
            ktagr_out = tvc2t.vtext
        End If
    End Sub
    Public Sub build_ktast_out()
        Dim tvc3t As tvc3t = Me.Slot.ktast.Link
        If tvc3t Is Nothing Then
            ktast_out = ""
        Else
            ktast_out = tvc3t.vtext
        End If
    End Sub
    Public Sub build_ktaer_out()
        Dim tvc1t As tvc1t = Me.Slot.ktaer.Link
        If tvc1t Is Nothing Then
            ktaer_out = ""
        Else
            ktaer_out = tvc1t.vtext
        End If
    End Sub
    Public Sub build_admin_html()
        ' Each cell stacks a label over a value. Labels and user names are HTML-encoded, the
        ' document number is shown without leading zeros, and dates go through formatDate.
        admin_html = "<table style='margin-left:26px;'><tr>"
        admin_html += "<td style='vertical-align:top; width:100px; height: 40px; '>"
        admin_html += "<span class='label'>"
        admin_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_DOCNUMBER"))
        admin_html += "</span>"
        admin_html += "<br>"
        admin_html += "<span>"
        admin_html += CType(vbeln, String).TrimStart("0"c)
        admin_html += "</span>"
        admin_html += "</td>"
        admin_html += "<td style='vertical-align:top; width:120px; height: 40px; '>"
        admin_html += "<span class='label'>"
        admin_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_CREATEDBY"))
        admin_html += "</span>"
        admin_html += "<br>"
        admin_html += "<span>"
        admin_html += System.Web.HttpUtility.HtmlEncode(ernam)
        admin_html += "</span>"
        admin_html += "</td>"
        admin_html += "<td style='vertical-align:top; width:140px; height: 40px; '>"
        admin_html += "<span class='label'>"
        admin_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_CREATEDON"))
        admin_html += "</span>"
        admin_html += "<br>"
        admin_html += "<span>"
        admin_html += veltemex.mys10cis.formatDate(CStr(erdat))
        admin_html += "</span>"
        admin_html += "</td>"
        ' The change columns appear only when a changer is recorded and either the user or the
        ' date differs from creation. A record changed by its creator on the creation day shows no
        ' change columns.
        If aenam <> "" AndAlso (aenam <> ernam OrElse aedat <> erdat) Then
            admin_html += "<td style='vertical-align:top; width:120px; height: 40px; '>"
            admin_html += "<span class='label'>"
            admin_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_CHANGEDBY"))
            admin_html += "</span>"
            admin_html += "<br>"
            admin_html += "<span>"
            admin_html += System.Web.HttpUtility.HtmlEncode(aenam)
            admin_html += "</span>"
            admin_html += "</td>"
            admin_html += "<td style='vertical-align:top; width:100px; height: 40px; '>"
            admin_html += "<span class='label'>"
            admin_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_CHANGEDON"))
            admin_html += "</span>"
            admin_html += "<br>"
            admin_html += "<span>"
            admin_html += veltemex.mys10cis.formatDate(CStr(aedat))
            admin_html += "</span>"
            admin_html += "</td>"
        End If
        admin_html += "</tr></table>"
    End Sub
    Public Sub build_status_html()
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s1 As String = ""
        Dim s4 As String = ""
        ' Each status text stays empty when its link is missing, and empty texts are skipped when
        ' the line is assembled.
        If Slot.ktagr.Link IsNot Nothing Then s2 = CType(Slot.ktagr.Link, tvc2t).vtext
        If Slot.ktast.Link IsNot Nothing Then s3 = CType(Slot.ktast.Link, tvc3t).vtext
        If Slot.ktaer.Link IsNot Nothing Then s1 = CType(Slot.ktaer.Link, tvc1t).vtext
        If Slot.ktaeb.Link IsNot Nothing Then s4 = CType(Slot.ktaeb.Link, tvc4t).vtext
        ' status

        status_html = "<table style='margin-left:26px;'><tr><td>"
        status_html += "<span class='label'>"
        status_html += System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_STATUS"))
        status_html += "</span>"
        status_html += "<br>"
        ' Texts are joined in the order ktagr, ktast, ktaer, ktaeb. A comma is added only when an
        ' earlier text was non-empty, so if ktagr is empty, ktast is "A" and ktaer is "B", the
        ' result is "A, B" with no leading comma.
        status_html += System.Web.HttpUtility.HtmlEncode(s2)
        If s3 <> "" Then
            If s2 <> "" Then
                status_html += ", "
            End If
            status_html += System.Web.HttpUtility.HtmlEncode(s3)
        End If
        If s1 <> "" Then
            If s2 <> "" OrElse s3 <> "" Then status_html += ", "
            status_html += System.Web.HttpUtility.HtmlEncode(s1)
        End If
        If s4 <> "" Then
            If s2 <> "" OrElse s3 <> "" OrElse s1 <> "" Then status_html += ", "
            status_html += System.Web.HttpUtility.HtmlEncode(s4)
        End If
        status_html += "</td></tr></table>"
    End Sub
End Class
