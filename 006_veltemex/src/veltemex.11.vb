' Turns tab-separated rows returned by RfcRequest into page data: dropdown strings, an HTML block
' of customer texts, and typed lists of attachments, measurings, activities and campaigns. The
' short request* methods copy a key from dictionary into a shared field such as matnr, equnr,
' visit, qmnum, vbeln or clint and raise a matching *_changelevel counter. The build_* methods
' then read those shared fields as request input. The buffers attachments_input/attachments_output
' and rfc_input/rfc_output are shared and cleared at the start of each build, so one build's rows
' are only valid until the next build that uses the same buffer. The campaign methods pick
' mycampaign out of allcampaigns by the CLINT value before working on it.
Option Strict Off
Imports System.Data.SqlClient
Imports System.Web
Imports System.Text
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Collections.Generic
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' With userselection_allvisits off, both dropdown strings are emptied and no request is sent.
    ''' Otherwise the method works out a date window from myvisits_filter and requests rows for it.
    ''' "P" rows feed dropdown_myvisits_pernr and "N" rows feed dropdown_myvisits_ernam, each as
    ''' "value-&gt;id" entries joined with "|".
    ''' </summary>
    Sub build_dropdown_myvisits_ernam_pernr()
        If myuser.mycisconfig.userselection_allvisits = False Then
            dropdown_myvisits_ernam = ""
            dropdown_myvisits_pernr = ""

        Else
            myvisitscalendar_input.Clear()
            myvisitscalendar_output.Clear()

            Dim zeit_von, zeit_bis, zeit_akt, zeit_woch As Date
            zeit_von = Date.Today
            zeit_bis = Date.Today
            zeit_akt = Date.Today
            zeit_woch = Date.Today
            ' Steps back one day at a time until it reaches Monday. A Monday stays as it is; a
            ' Thursday moves back three days, so zeit_woch is always the Monday of the current
            ' week.
            Do Until zeit_woch.DayOfWeek = DayOfWeek.Monday
                zeit_woch = zeit_woch.AddDays(-1)
            Loop

            ' If today is a Wednesday, zeit_woch is two days back. "w00" then spans that Monday to
            ' Sunday (+6), and "w01" spans the next Monday (+7) to the following Sunday (+13).
            ' Day-based filters count from today. A filter matching no case leaves both bounds at
            ' today, giving a one-day window.
            Select Case myvisits_filter
                Case "w00"
                    zeit_von = zeit_woch
                    zeit_bis = zeit_woch.AddDays(6)
                Case "w01"
                    zeit_von = zeit_woch.AddDays(7)
                    zeit_bis = zeit_woch.AddDays(13)
                Case "d30"
                    zeit_von = zeit_akt
                    zeit_bis = zeit_akt.AddDays(30)
                Case "x30"
                    zeit_von = zeit_akt.AddDays(-30)
                    zeit_bis = zeit_akt.AddDays(30)
                Case "mx3"
                    zeit_von = zeit_akt.AddMonths(-3)
                    zeit_bis = zeit_akt.AddMonths(3)
                Case "mx6"
                    zeit_von = zeit_akt.AddMonths(-6)
                    zeit_bis = zeit_akt.AddMonths(6)
                Case "yx1"
                    zeit_von = zeit_akt.AddYears(-1)
                    zeit_bis = zeit_akt.AddYears(1)
                Case "*" 'Alle
                    zeit_von = zeit_akt.AddYears(-100)
                    zeit_bis = zeit_akt.AddYears(+100)
            End Select

            ' The request reads its input by position: the from date, then the to date (both
            ' yyyyMMdd), then the three dictionary values, in this exact order.
            Dim p As simplestring
            p = myvisitscalendar_input.AddNew
            p.content = zeit_von.ToString("yyyyMMdd")

            p = myvisitscalendar_input.AddNew
            p.content = zeit_bis.ToString("yyyyMMdd")

            p = myvisitscalendar_input.AddNew
            p.content = dictionary.GetItem("VKORG")

            p = myvisitscalendar_input.AddNew
            p.content = dictionary.GetItem("VTWKU")

            p = myvisitscalendar_input.AddNew
            p.content = dictionary.GetItem("SPAKU")


            ic.RfcRequest("CIS.MYVISITSPERNR", "S", myvisitscalendar_input, myvisitscalendar_output, False, "")

            Dim pers_label As New List(Of String)
            Dim pers_name As New List(Of String)
            Dim ur As New List(Of String)
            Dim urby As New List(Of String)

            Dim zeile_pz() As String
            Dim zeile_typ, zeile_id, zeile_sapwert, zeile_sim As String
            For Each p2 As simplestring In myvisitscalendar_output
                ' Each output row must have at least three tab-separated fields (type, id, value).
                ' A shorter row makes the index access throw.
                zeile_pz = p2.content.Split(vbTab)
                zeile_typ = zeile_pz(0).Trim
                zeile_id = zeile_pz(1).Trim
                zeile_sapwert = zeile_pz(2).Trim
                zeile_sim = zeile_sapwert

                If zeile_typ = "P" Then
                    ' Duplicates are removed by id, so only the first value returned for an id is
                    ' kept.
                    If pers_label.Contains(zeile_id) = False Then
                        pers_label.Add(zeile_id)
                        pers_name.Add(zeile_sim & "->" & zeile_id)
                    End If
                End If

                If zeile_typ = "N" Then
                    If ur.Contains(zeile_id) = False Then
                        ur.Add(zeile_id)
                        urby.Add(zeile_sim & "->" & zeile_id)
                    End If
                End If

            Next

            ' Sorting runs on the combined "value->id" text, so entries are ordered by the value
            ' first and by the id only when values are equal.
            pers_name.Sort()
            urby.Sort()
            dropdown_myvisits_pernr = String.Join("|", pers_name.ToArray)
            dropdown_myvisits_ernam = String.Join("|", urby.ToArray)

        End If

    End Sub

    ''' <summary>
    ''' The output is a stream of header rows, each followed by content rows. The first field of a
    ''' header gives the number of content rows that follow, and x counts them down. For example, a
    ''' header "2&lt;tab&gt;…&lt;tab&gt;Label" opens a table row with Label in the left cell. The
    ''' next two rows are appended as content, and after the second the row is closed. A header
    ''' whose count is 0 adds nothing.
    ''' </summary>
    Sub build_customertexts()

        Dim b As New Text.StringBuilder

        b.Append("<div style='font-size:13px;'>")

        Dim x As Integer = 0
        Dim counter As Integer = 0
        Dim textname As String = ""
        For Each m As simplestring In customertext_output
            If x > 0 Then
                b.Append(m.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
                x -= 1
                If x = 0 Then
                    b.Append("</td></tr>")
                End If
            Else
                Dim zeile() As String
                zeile = m.content.Split(vbTab)
                ' With Option Strict Off, the string field is converted to Integer implicitly, so
                ' a non-numeric first field throws here.
                x = zeile(0)
                If x > 0 Then
                    counter += 1
                    ' The table is opened only once, at the first header that has content, so the
                    ' closing tag below depends on counter.
                    If counter = 1 Then b.Append("<br><table class='showtextarea' style='width:98%; margin-right:20px;'>")
                    b.Append("<tr style='padding-bottom:10px;'><td style='width:150px; vertical-align:top;'>" & System.Web.HttpUtility.HtmlEncode(zeile(2)) & "</td><td>")
                End If
            End If
        Next

        ' When no header had content, the table was never opened, and a localized "texts empty"
        ' message is shown in its place.
        If counter > 0 Then
            b.Append("</table>")
        Else
            b.Append("<div style='margin:4px 0px 0px 15px; font-style:italic; font-size:10pt;'>")
            b.Append(System.Web.HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_LEER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)))
            b.Append("</div>")
        End If

        customer_texts_html = b.ToString
        ' Both buffers are cleared after rendering, so a later call without a new request produces
        ' the empty-text message.
        customertext_input.Clear()
        customertext_output.Clear()

    End Sub

    ''' <summary>
    ''' Each of these request methods only stores the selected key and raises its change level.
    ''' Loading is left to the matching build_* method, which reads the stored field.
    ''' </summary>
    Sub requestMaterialAttachments()
        matnr = dictionary.GetItem("MATNR")
        materialattachments_changelevel += 1
    End Sub
    Sub requestEquipmentAttachments()
        equnr = dictionary.GetItem("EQUNR")
        equipmentattachments_changelevel += 1
    End Sub
    Sub requestvisitattachments()
        visit = dictionary.GetItem("VISIT")
        visitattachments_changelevel += 1
    End Sub
    Sub requestcomplaintattachments()
        qmnum = dictionary.GetItem("QMNUM")
        complaintattachments_changelevel += 1
    End Sub
    Sub requestallactivities()
        qmnum = dictionary.GetItem("QMNUM")
        allactivities_changelevel += 1
    End Sub
    ''' <summary>
    ''' Unlike the attachment requests, the activity is built fresh and its details are read at
    ''' once, before the change level moves.
    ''' </summary>
    Sub RequestActivity()
        myactivity = New viqmsm
        myactivity.qmnum = dictionary.GetItem("QMNUM")
        myactivity.manum = dictionary.GetItem("MANUM")
        myactivity.read_details()
        activity_detail_changelevel += 1
    End Sub
    Sub RequestCampaign()
        mycampaign = New campaign
        mycampaign.clint = dictionary.GetItem("CLINT")
        mycampaign.read_details()
        campaign_detail_changelevel += 1
    End Sub
    ''' <summary>
    ''' Reuses the matching object from allcampaigns instead of creating a new campaign, so
    ''' read_details fills an object that stays in that list. The first entry with the same clint
    ''' wins. If none matches, the mycampaign selected before is used.
    ''' </summary>
    Sub RequestCampaign2()
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        mycampaign.read_details()
        campaign2_detail_changelevel += 1
    End Sub
    ''' <summary>
    ''' Only selects mycampaign and raises the change level. No details or customers are read here.
    ''' </summary>
    Sub RequestCampaignTotal()
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        campaign_total_changelevel += 1
    End Sub
    ''' <summary>
    ''' The ATNAM/ATWRT pair is passed to display_customers to restrict the customer list of the
    ''' selected campaign.
    ''' </summary>
    Sub RequestCampaignCustomers()
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        Dim selection_attname, selection_attwrt As String
        selection_attname = dictionary.GetItem("ATNAM")
        selection_attwrt = dictionary.GetItem("ATWRT")

        mycampaign.display_customers(selection_attname, selection_attwrt)
        campaign_total_customers_changelevel += 1
    End Sub
    Sub RequestCampaignTexts()
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        campaign_longtext_changelevel += 1
    End Sub

    Sub campaign_dowload_customers()

        ' Unlike the Request* methods, this one first loads dictionary from ActionParameter, so it
        ' does not depend on dictionary having been filled earlier.
        dictionary.keydictionary(ic.ActionParameter)
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        Dim selection_attname, selection_attwrt As String
        selection_attname = dictionary.GetItem("ATNAM")
        selection_attwrt = dictionary.GetItem("ATWRT")

        mycampaign.dowload_customers(selection_attname, selection_attwrt)

    End Sub
    ''' <summary>
    ''' The customer list is rebuilt for the current attribute selection before sorting, so the sort
    ''' applies to that list. The sort key is kept in campaigncustomerlist_sort as well.
    ''' </summary>
    Sub sort_campaigncustomerlist()

        dictionary.keydictionary(ic.ActionParameter)
        Dim clint As String = dictionary.GetItem("CLINT")
        For Each ct As campaign In allcampaigns
            If ct.clint = clint Then
                mycampaign = ct
                Exit For
            End If
        Next
        Dim selection_attname, selection_attwrt As String
        selection_attname = dictionary.GetItem("ATNAM")
        selection_attwrt = dictionary.GetItem("ATWRT")

        mycampaign.display_customers(selection_attname, selection_attwrt)
        campaigncustomerlist_sort = dictionary.GetItem("TABLESORTBY")
        mycampaign.campaigncustomerlist.Sort(campaigncustomerlist_sort)

    End Sub

    Sub requestnotificationattachments()
        qmnum = dictionary.GetItem("QMNUM")
        notificationattachments_changelevel += 1
    End Sub

    Sub requestagreementattachments()
        knuma = dictionary.GetItem("KNUMA")
        agreementattachments_changelevel += 1
    End Sub

    Sub requestcontractattachments()
        vbeln = dictionary.GetItem("VBELN")
        contractattachments_changelevel += 1
    End Sub
    Sub requestinquiryattachments()
        vbeln = dictionary.GetItem("VBELN")
        inquiryattachments_changelevel += 1
    End Sub
    Sub requestofferattachments()
        vbeln = dictionary.GetItem("VBELN")
        offerattachments_changelevel += 1
    End Sub
    Sub requestorderattachments()
        vbeln = dictionary.GetItem("VBELN")
        orderattachments_changelevel += 1
    End Sub
    ''' <summary>
    ''' Both campaign attachment requests raise the same campaignattachments_changelevel, so either
    ''' one triggers the same refresh.
    ''' </summary>
    Sub requestcampaignattachments()
        clint = dictionary.GetItem("CLINT")
        campaignattachments_changelevel += 1
    End Sub
    Sub requestcampaigntotalattachments()
        clint = dictionary.GetItem("CLINT")
        campaignattachments_changelevel += 1
    End Sub
    Sub requestinquiryarchive()
        vbeln = dictionary.GetItem("VBELN")
        inquiryarchive_changelevel += 1
    End Sub
    Sub requestofferarchive()
        vbeln = dictionary.GetItem("VBELN")
        offerarchive_changelevel += 1
    End Sub
    Sub requestorderarchive()
        vbeln = dictionary.GetItem("VBELN")
        orderarchive_changelevel += 1
    End Sub
    ''' <summary>
    ''' Unlike the other archive requests, the visit archive is built immediately, before its change
    ''' level is raised.
    ''' </summary>
    Sub requestvisitarchive()
        visit = dictionary.GetItem("VISIT")
        build_visitarchive()
        visitarchive_changelevel += 1
    End Sub

    ''' <summary>
    ''' part1 sends the request and part2 parses attachments_output into customerattachments, and
    ''' both run by default. Calling with part1 only leaves the rows in the shared
    ''' attachments_output. Any other attachments build that runs before a later part2 call clears
    ''' and refills that buffer, and part2 would then parse those rows instead.
    ''' </summary>
    Sub build_customerattachments(Optional ByVal part1 As Boolean = True, Optional ByVal part2 As Boolean = True)
        If part1 = True Then
            Dim p As simplestring
            attachments_input.Clear()
            attachments_output.Clear()

            p = attachments_input.AddNew
            p.content = kunnr

            p = attachments_input.AddNew
            p.content = dictionary.GetItem("VKORG")
            p = attachments_input.AddNew
            p.content = dictionary.GetItem("VTWKU")
            p = attachments_input.AddNew
            p.content = dictionary.GetItem("SPAKU")

            ' The fifth argument is True exactly when part2 is skipped. That is the same flag
            ' build_equipmentmeasurings pairs with RfcExecuteDeferredCalls before it reads output.
            ic.RfcRequest("CIS.CUSTOMER_ATTACHMENTS", "S", attachments_input, attachments_output, Not part2, "customerattachments")
        End If

        If part2 = True Then
            customerattachments.Clear()

            Dim zeile() As String
            Dim p2 As attachment

            ' Fields are taken by position and each row needs nine of them. docsize loses its
            ' leading zeros, so "000123" becomes "123" and an all-zero "0000" becomes an empty
            ' string.
            For Each p In attachments_output
                zeile = p.content.Split(vbTab)
                p2 = customerattachments.AddNew
                p2.dockey = zeile(0).Trim
                p2.doctype = zeile(1).Trim
                p2.docname = zeile(2).Trim
                p2.doctitle = zeile(3).Trim
                p2.docsize = zeile(4).Trim.TrimStart("0")
                p2.docauthor = zeile(5).Trim
                p2.doccreated = parseDate(zeile(6).Trim)
                p2.objkey = zeile(7).Trim
                p2.objtype = zeile(8).Trim
            Next

            customerattachments.Sort("doctitle,doccreated-")

        End If

    End Sub


    ''' <summary>
    ''' Uses the same nine-field row layout as the customer attachments, keyed only by the stored
    ''' matnr. The target list is cleared before the request, so a failed request leaves it empty.
    ''' </summary>
    Sub build_materialattachments()

        materialattachments.Clear()

        attachments_input.Clear()
        attachments_output.Clear()

        Dim p As simplestring
        p = attachments_input.AddNew
        p.content = matnr

        ic.RfcRequest("CIS.MATERIAL_ATTACHMENTS", "S", attachments_input, attachments_output, False, "")

        Dim zeile() As String
        Dim p2 As attachment

        For Each p In attachments_output
            zeile = p.content.Split(vbTab)
            p2 = materialattachments.AddNew
            p2.dockey = zeile(0).Trim
            p2.doctype = zeile(1).Trim
            p2.docname = zeile(2).Trim
            p2.doctitle = zeile(3).Trim
            p2.docsize = zeile(4).Trim.TrimStart("0")
            p2.docauthor = zeile(5).Trim
            p2.doccreated = parseDate(zeile(6).Trim)
            p2.objkey = zeile(7).Trim
            p2.objtype = zeile(8).Trim
        Next

        materialattachments.Sort("doctitle,doccreated-")

    End Sub
    ''' <summary>
    ''' Same layout and sort as the material attachments, keyed by the stored equnr.
    ''' </summary>
    Sub build_equipmentattachments()

        equipmentattachments.Clear()

        attachments_input.Clear()
        attachments_output.Clear()

        Dim p As simplestring
        p = attachments_input.AddNew
        p.content = equnr

        ic.RfcRequest("CIS.EQUIPMENT_ATTACHMENTS", "S", attachments_input, attachments_output, False, "")

        Dim zeile() As String
        Dim p2 As attachment

        For Each p In attachments_output
            zeile = p.content.Split(vbTab)
            p2 = equipmentattachments.AddNew
            p2.dockey = zeile(0).Trim
            p2.doctype = zeile(1).Trim
            p2.docname = zeile(2).Trim
            p2.doctitle = zeile(3).Trim
            p2.docsize = zeile(4).Trim.TrimStart("0")
            p2.docauthor = zeile(5).Trim
            p2.doccreated = parseDate(zeile(6).Trim)
            p2.objkey = zeile(7).Trim
            p2.objtype = zeile(8).Trim
        Next

        equipmentattachments.Sort("doctitle,doccreated-")

    End Sub
    ''' <summary>
    ''' Fills two lists from one request. equipmentmeasurings_all holds every reading and
    ''' equipmentmeasurings holds one reading per point. RfcExecuteDeferredCalls runs before
    ''' rfc_output is read, and its messages go into rfcmessages.
    ''' </summary>
    Sub build_equipmentmeasurings()


        rfc_input.Clear()
        rfc_output.Clear()
        equipmentmeasurings.Clear()
        equipmentmeasurings_all.Clear()


        Dim p As simplestring
        p = rfc_input.AddNew
        p.content = equnr

        ic.RfcRequest("CIS.EQUIPMENT_MEASURING", "S", rfc_input, rfc_output, True, "equipmentmeasuring")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim zeile() As String
        Dim p2 As imrg

        For Each p In rfc_output
            zeile = p.content.Split(vbTab)
            p2 = equipmentmeasurings_all.AddNew
            ' Only pttxt is trimmed. point, recdvt and recdu keep any padding from the row, and
            ' point is compared exactly when rows are grouped below.
            p2.point = zeile(0)
            p2.idate = parseDate(zeile(1))
            p2.itime = parseTime(zeile(2))
            p2.recdvt = zeile(3)
            p2.recdu = zeile(4)
            p2.pttxt = zeile(5).Trim
        Next

        equipmentmeasurings_all.Sort("point,idate-,itime-")

        Dim meas_done As New List(Of String)

        ' After the sort by point and then the idate-/itime- keys, the first row seen for each
        ' point is the one kept. The sort order therefore decides which reading stands for the
        ' point.
        For Each m As imrg In equipmentmeasurings_all
            If meas_done.Contains(m.point) = False Then
                equipmentmeasurings.Add(m)
                meas_done.Add(m.point)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Each row needs three fields: point, unit and text. The list is not sorted, so rows stay in
    ''' the order the request returned them.
    ''' </summary>
    Sub build_equipmentmeasuringpoints()

        rfc_input.Clear()
        rfc_output.Clear()
        equipmentmeasuringpoints.Clear()

        Dim p As simplestring
        p = rfc_input.AddNew
        p.content = equnr

        ic.RfcRequest("CIS.EQUIPMENT_MEASURINGPOINTS", "S", rfc_input, rfc_output, True, "equipmentmeasuringpoints")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim zeile() As String
        Dim p2 As imrg

        For Each p In rfc_output
            zeile = p.content.Split(vbTab)
            p2 = equipmentmeasuringpoints.AddNew
            p2.point = zeile(0)
            p2.recdu = zeile(1)
            p2.pttxt = zeile(2).Trim
        Next

    End Sub
    ''' <summary>
    ''' Same nine-field layout as the other attachment builds, keyed by the stored visit.
    ''' </summary>
    Sub build_visitattachments()

        visitattachments.Clear()

        attachments_input.Clear()
        attachments_output.Clear()

        Dim p As simplestring
        p = attachments_input.AddNew
        p.content = visit

        ic.RfcRequest("CIS.VISIT_ATTACHMENTS", "S", attachments_input, attachments_output, False, "")

        Dim zeile() As String
        Dim p2 As attachment

        For Each p In attachments_output
            zeile = p.content.Split(vbTab)
            p2 = visitattachments.AddNew
            p2.dockey = zeile(0).Trim
            p2.doctype = zeile(1).Trim
            p2.docname = zeile(2).Trim
            p2.doctitle = zeile(3).Trim
            p2.docsize = zeile(4).Trim.TrimStart("0")
            p2.docauthor = zeile(5).Trim
            p2.doccreated = parseDate(zeile(6).Trim)
            p2.objkey = zeile(7).Trim
            p2.objtype = zeile(8).Trim
        Next

        visitattachments.Sort("doctitle,doccreated-")

    End Sub
    ''' <summary>
    ''' Same nine-field layout, keyed by qmnum. The same qmnum field is also set by
    ''' requestallactivities and requestnotificationattachments.
    ''' </summary>
    Sub build_complaintattachments()

        complaintattachments.Clear()

        attachments_input.Clear()
        attachments_output.Clear()

        Dim p As simplestring
        p = attachments_input.AddNew
        p.content = qmnum

        ic.RfcRequest("CIS.COMPLAINT_ATTACHMENTS", "S", attachments_input, attachments_output, False, "")

        Dim zeile() As String
        Dim p2 As attachment

        For Each p In attachments_output
            zeile = p.content.Split(vbTab)
            p2 = complaintattachments.AddNew
            p2.dockey = zeile(0).Trim
            p2.doctype = zeile(1).Trim
            p2.docname = zeile(2).Trim
            p2.doctitle = zeile(3).Trim
            p2.docsize = zeile(4).Trim.TrimStart("0")
            p2.docauthor = zeile(5).Trim
            p2.doccreated = parseDate(zeile(6).Trim)
            p2.objkey = zeile(7).Trim
            p2.objtype = zeile(8).Trim
        Next

        complaintattachments.Sort("doctitle,doccreated-")

    End Sub

    ''' <summary>
    ''' Reads the activities for the stored qmnum. Each row must carry eleven tab-separated fields,
    ''' which are mapped by position onto a viqmsm.
    ''' </summary>
    Sub build_allactivities()


        rfc_input.Clear()
        rfc_output.Clear()

        Dim p As simplestring
        p = rfc_input.AddNew
        p.content = qmnum

        ic.RfcRequest("CIS.NOTIFICATION_ACTIVITIES", "S", rfc_input, rfc_output, False, "")

        Dim zeile() As String
        Dim p2 As viqmsm

        allactivities.Clear()

        For Each p In rfc_output
            zeile = p.content.Split(vbTab)
            ' The rows replace the previous contents of allactivities, and the change level is raised
            ' after loading.
            p2 = allactivities.AddNew
            p2.qmnum = zeile(0).Trim
            p2.manum = zeile(1).Trim
            p2.mngrp = zeile(2).Trim
            p2.mncod = zeile(3).Trim
            p2.matxt = zeile(4).Trim
            p2.parvw = zeile(5).Trim
            p2.parnr = zeile(6).Trim
            p2.kurztext = zeile(7).Trim
            p2.myistat = zeile(8).Trim
            p2.statustext = zeile(9).Trim
            p2.partnername = zeile(10).Trim
        Next

        allactivities_changelevel += 1


    End Sub
    ''' <summary>
    ''' CONFIG_CAMPAIGNS is a comma list. A plain entry is always included. An entry
    ''' "prefix:listname" adds prefix only when the padded customer number appears in that list. For
    ''' example, with "A,B:L1" and the customer in L1, the request gets "A,B". Leaving early keeps
    ''' campaigns empty.
    ''' </summary>
    Sub build_campaigns()

        campaigns.Clear()

        'zwei input

        Dim kampfix As String = dictionary.GetItem("CONFIG_CAMPAIGNS")
        If kampfix = "" Then
            Exit Sub
        End If

        ' The same padded value is used for the list membership check and as the first request
        ' input.
        Dim kat10 As String = PadZero(kunnr, 10)

        'nach CLIST filtern

        Dim kampliste As New List(Of String)
        Dim lputz As String() = kampfix.Split(",")
        For Each kam In lputz

            Dim campkey As String = ""
            If kam.Contains(":") = True Then
                'list context
                Dim campprefix, clistname As String
                ' Only the first two colon-separated parts are used, so any further segment is
                ' ignored.
                campprefix = kam.Split(":")(0)
                clistname = kam.Split(":")(1)

                Dim showsubkeys As Boolean = False
                Dim result As List(Of String) = myclistadmin.read_clist(clistname, showsubkeys)
                If result.Contains(kat10) = True Then
                    kampliste.Add(campprefix)
                End If
            Else
                kampliste.Add(kam)
            End If
        Next

        ' If no entry survives the filtering, no request is sent and campaigns stays empty.
        If kampliste.Count = 0 Then
            Exit Sub
        End If

        rfc_input.Clear()
        rfc_output.Clear()

        Dim p As simplestring
        p = rfc_input.AddNew
        p.content = kat10

        p = rfc_input.AddNew
        p.content = String.Join(",", kampliste.ToArray)

        ic.RfcRequest("CIS.CAMPAIGNS_READ", "S", rfc_input, rfc_output, False, "")

        Dim zeile() As String
        Dim p2 As campaign

        For Each p In rfc_output
            zeile = p.content.Split(vbTab)
            p2 = campaigns.AddNew
            p2.clint = zeile(0).Trim
            p2.klart = zeile(1).Trim
            p2.[class] = zeile(2).Trim
            p2.statu = zeile(3).Trim
            p2.klagr = zeile(4).Trim
            p2.vondt = parseDate(zeile(5).Trim)
            p2.bisdt = parseDate(zeile(6).Trim)
            p2.kschl = zeile(7).Trim
            ' kunnr comes from the page field, not from the row, so every campaign loaded here
            ' belongs to the current customer.
            p2.kunnr = kunnr
        Next

        ' Sorting runs once, after all rows are added.
        sort_campaigns()

    End Sub

End Class
