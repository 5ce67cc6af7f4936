Imports System.Web

''' <summary>
''' A customer visit (sales activity, VBKA). Lists and the calendar fill only the list fields;
''' read loads one visit with its texts and builds the HTML blocks of the visit view.
''' contacts holds the attendees as "partner=customer" entries joined by ";".
''' </summary>
Public Class customervisit
    Inherits S10_customervisit

    ''' <summary>
    ''' Opens the visit screen. A change loads the visit; a copy keeps the data the caller read but
    ''' becomes a new visit; a new visit starts today.
    ''' </summary>
    Public Sub start()
        If mys10cis Is Nothing Then mys10cis = veltemex.mys10cis
        If visitid <> "" AndAlso Not copyvisit Then
            read()
        Else
            ' Copy or new: no document number yet, the date is today.
            visitid = ""
            vdate = Date.Today
            vdateymd = vdate.ToString("yyyy-MM-dd")
        End If
    End Sub

    ''' <summary>
    ''' Reads the visit with key visitid and its long text (object VBKA, text id tdid, session
    ''' language; none without tdid), then builds the display blocks.
    ''' </summary>
    Public Sub read()
        Dim id As String = visitid
        ic.RfcDatabaseRead(True, False, "")
        ' The key stays as the caller gave it, so list lookups by visitid keep matching.
        visitid = id
        If vdate.Year > 1900 Then vdateymd = vdate.ToString("yyyy-MM-dd")
        texts_html = ""
        If tdid <> "" Then
            texts_html = veltemex.mys10cis.read_saptext_as_html("VBKA", veltemex.PadZero(visitid, 10), tdid, ic.Session().SAPLanguageInt)
        End If
        build_attendees_html()
        build_admin_html()
        build_status_html()
    End Sub

    ''' <summary>
    ''' The attendees' names, one per line: the contact of the session (the customer's contacts,
    ''' then the calendar's) whose partner is the entry's partner, else the partner number.
    ''' </summary>
    Public Sub build_attendees_html()
        Dim sb As New System.Text.StringBuilder
        For Each entry As String In contacts.Split(";"c)
            Dim partner As String = entry.Split("="c)(0).Trim.TrimStart("0"c)
            If partner = "" Then Continue For
            Dim name As String = partner
            For Each c As contact In veltemex.mys10cis.contacts.Concat(veltemex.mys10cis.mycontactscalendar)
                If c.partner.TrimStart("0"c) = partner Then name = c.fullname : Exit For
            Next
            sb.Append(HttpUtility.HtmlEncode(name) & "<br>")
        Next
        attendees_html = sb.ToString
    End Sub

    Public Sub build_admin_html()
        admin_html = "<table style='margin-left:26px;'><tr>"
        admin_html += admin_cell(100, ic.MessageText("TEXTSTRING_DOCNUMBER"), visitid.TrimStart("0"c))
        admin_html += admin_cell(120, ic.MessageText("TEXTSTRING_CREATEDBY"), HttpUtility.HtmlEncode(ernam))
        admin_html += admin_cell(140, ic.MessageText("TEXTSTRING_CREATEDON"), veltemex.mys10cis.formatDate(CStr(erdat)))
        ' The change columns appear only when someone changed the visit after creating it.
        If aenam <> "" AndAlso (aenam <> ernam OrElse aedat <> erdat) Then
            admin_html += admin_cell(120, ic.MessageText("TEXTSTRING_CHANGEDBY"), HttpUtility.HtmlEncode(aenam))
            admin_html += admin_cell(100, ic.MessageText("TEXTSTRING_CHANGEDON"), veltemex.mys10cis.formatDate(CStr(aedat)))
        End If
        admin_html += "</tr></table>"
    End Sub

    Private Function admin_cell(width As Integer, label As String, value As String) As String
        Return "<td style='vertical-align:top; width:" & width.ToString & "px; height: 40px; '><span class='label'>" &
            HttpUtility.HtmlEncode(label) & "</span><br><span>" & value & "</span></td>"
    End Function

    ''' <summary>
    ''' Reason, status and result texts, in that order, joined by commas.
    ''' </summary>
    Public Sub build_status_html()
        Dim texts As New List(Of String)
        If Slot.ktagr.Link IsNot Nothing Then texts.Add(CType(Slot.ktagr.Link, tvc2t).vtext)
        If Slot.ktast.Link IsNot Nothing Then texts.Add(CType(Slot.ktast.Link, tvc3t).vtext)
        If Slot.ktaer.Link IsNot Nothing Then texts.Add(CType(Slot.ktaer.Link, tvc1t).vtext)
        texts.RemoveAll(Function(t) t = "")
        status_html = "<table style='margin-left:26px;'><tr><td><span class='label'>" &
            HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_STATUS")) & "</span><br>" &
            HttpUtility.HtmlEncode(String.Join(", ", texts.ToArray)) & "</td></tr></table>"
    End Sub

    ''' <summary>
    ''' The visit's long text as plain text for the PDF dossier.
    ''' </summary>
    Public Sub build_pdf_texts()
        pdf_texts = ""
        If tdid <> "" Then
            pdf_texts = veltemex.mys10cis.read_saptext_as_ascii("VBKA", veltemex.PadZero(visitid, 10), tdid, ic.Session().SAPLanguageInt)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the print preview of the visit read before: the customer's name and town and the
    ''' plain long text.
    ''' </summary>
    Public Sub PreparePrintPreview()
        kunnr_out = kunnr.TrimStart("0"c)
        kunnr_name1 = veltemex.mys10cis.sapkna1.name1
        kunnr_ort01 = veltemex.mys10cis.sapkna1.ort01
        build_pdf_texts()
    End Sub

    ''' <summary>
    ''' The attendees' partner numbers without leading zeros, sorted and joined by ";", so two
    ''' visits with the same attendees in another order compare equal.
    ''' </summary>
    Public Function sorted_contact_ids() As String
        Dim ids As New List(Of String)
        For Each entry As String In contacts.Split(";"c)
            Dim id As String = entry.Split("="c)(0).Trim.TrimStart("0"c)
            If id <> "" Then ids.Add(id)
        Next
        ids.Sort()
        Return String.Join(";", ids.ToArray)
    End Function

    ''' <summary>
    ''' A visit is shown in the calendar when it is a holiday or has a date.
    ''' </summary>
    Public Function is_calendar_relevant() As Boolean
        Return is_holiday OrElse vdate.Year > 1900
    End Function

End Class
