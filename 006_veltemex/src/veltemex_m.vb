Imports System.Text
Imports System.Web
Imports NormeLor

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Each tab-separated row of leads_output becomes one order appended to leads, and the list is
    ''' then sorted by erdat. Every row needs at least 22 fields, because indexes 0 to 21 are read
    ''' with no length check. leads is not cleared here, so each call adds to what is already there.
    ''' </summary>
    Public Sub build_leads()
        For Each item In leads_output
            Dim singlestring As String() = item.content.Split(vbTab)
            Dim myorder As order = leads.AddNew()


            myorder.vbeln = singlestring(0).Trim
            myorder.auart = singlestring(1).Trim
            myorder.auartt = singlestring(2).Trim
            myorder.status = singlestring(3).Trim
            myorder.bstnk = singlestring(4).Trim
            ' Fields 5, 10, 12 and 13 go through decparse or parseDate rather than Trim, so their
            ' typed values come from those helpers.
            myorder.netwr = decparse(singlestring(5))
            myorder.bstdk = singlestring(6).Trim
            myorder.waerk = singlestring(7).Trim
            myorder.wldat = singlestring(8).Trim
            myorder.statu = singlestring(9).Trim
            myorder.erdat = parseDate(singlestring(10).Trim)
            myorder.ernam = singlestring(11).Trim
            myorder.bnddt = parseDate(singlestring(12).Trim)
            myorder.angdt = parseDate(singlestring(13).Trim)
            myorder.vkbur = singlestring(14).Trim
            myorder.awahr = singlestring(15).Trim
            myorder.vkorg = singlestring(16).Trim
            myorder.vtweg = singlestring(17).Trim
            myorder.spart = singlestring(18).Trim
            myorder.addontext = singlestring(19).Trim
            myorder.pernr = singlestring(20).Trim
            myorder.pernrname = singlestring(21).Trim

            ' Both spans are empty placeholders whose ids are built from the HTML-encoded vbeln.
            ' For example, vbeln "4711" gives ids "orddetails_4711" and "4711", which page code
            ' can target later.
            myorder.order_details = "<span id='orddetails_" + HttpUtility.HtmlEncode(myorder.vbeln) + "'></span>"
            myorder.id_vbeln = "<span id='" + HttpUtility.HtmlEncode(myorder.vbeln) + "'></span>"
        Next

        ' The sort runs once, after the whole batch has been appended.
        leads.Sort("erdat")

    End Sub

    Public Sub build_Consignments()

        ' The list is cleared first, so a repeated call rebuilds it and does not duplicate
        ' entries.
        consignments.Clear()
        For Each item In consignments_output
            Dim mygc As simplestring = item
            ' Objects come from ic.Create and not from consignments.AddNew. Only rows that pass
            ' the kulab check further down are ever added to the list.
            Dim mygcbo As consignment = DirectCast(ic.Create("consignment"), consignment)
            Dim singlestring As String() = mygc.content.Split(vbTab)

            mygcbo.kunnr = singlestring(0)
            mygcbo.matnr = singlestring(1)
            mygcbo.charg = singlestring(2)
            mygcbo.kulab = decparse(singlestring(3))
            mygcbo.kuins = decparse(singlestring(4))
            mygcbo.kuein = decparse(singlestring(5))
            mygcbo.kuuml = decparse(singlestring(6))
            mygcbo.meins = singlestring(7)
            mygcbo.maktx = singlestring(8)

            mygcbo.sobkz = singlestring(9)

            ' sobkz is compared after Trim and ToUpper, so "v" and " V " also match. matnr goes
            ' into exactly one of the two fields: sobkz_text for "V", isconsi for anything else.
            ' The other field is set to an empty string.
            If (mygcbo.sobkz.Trim.ToUpper = "V") Then
                mygcbo.sobkz_text = mygcbo.matnr
                mygcbo.isconsi = ""
            Else
                mygcbo.sobkz_text = ""
                mygcbo.isconsi = mygcbo.matnr
            End If

            ' Rows whose kulab is zero or negative are dropped. For example, a row with kulab 0 is
            ' parsed but never reaches consignments.
            If (mygcbo.kulab > 0) Then
                consignments.Add(mygcbo)
            End If
        Next

        ' Sorting happens after all rows are added, using whatever order sort_consignments
        ' applies.
        sort_consignments()
    End Sub

    Public Sub build_contacts()
        ' Clearing first means each call reflects only the current contacts_output.
        contacts.Clear()

        For Each item In contacts_output
            Dim fields As String() = item.content.Split(vbTab)
            ' Rejected rows are skipped completely. Accepted rows are added through AddNew and
            ' then fill themselves from the same field array.
            If (valid_contact_from_interface(fields)) Then
                Dim mybo As contact = DirectCast(contacts.AddNew(), contact)
                mybo.fill_contact_from_interface(fields)

            End If
        Next

        sort_contacts()

    End Sub

    ''' <summary>
    ''' A row counts as valid when it has fewer than 15 fields, or when field 14 trims to exactly
    ''' "X". For example, 16 fields with " X " at index 14 is valid, while 15 fields with an empty
    ''' index 14 is rejected.
    ''' </summary>
    Public Function valid_contact_from_interface(ByVal fields As String()) As Boolean
        If fields.Length < 15 OrElse fields(14).Trim = "X" Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Sub RequestContact()

        Dim contact_partner As String
        ' Partner numbers are compared with leading zeros stripped on both sides, so "0000012345"
        ' matches "12345".
        contact_partner = dictionary.GetItem("PARTNER")

        Dim mybuilder As New StringBuilder
        ' Only the first contact that matches is processed, because of the Exit For at the end of
        ' the match block. That contact is kept in Me.mycontact and read before its texts are
        ' checked.
        For Each mycontact As contact In contacts
            If (contact_partner.TrimStart("0") = mycontact.partner.TrimStart("0")) Then
                Me.mycontact = mycontact

                mycontact.read()


                ' The texts header is built only when the contact has texts. Otherwise
                ' contact_detail_texts becomes an empty string. Both the select_object handlers
                ' and the processingmessage div name "ContactTexts" so the client can open the
                ' section.
                mybuilder.Clear()
                If (mycontact.texts.Count > 0) Then
                    mybuilder.Append("<div class=""container"" ")
                    mybuilder.Append("style='width:100%; padding-bottom:0px; padding-top:4px; clear:both;'>")
                    mybuilder.Append("<div class='arrowplus' ")
                    mybuilder.Append("ontouchstart='get_sessionobject().select_object(this,""ContactTexts""); return false;' ")
                    mybuilder.Append("onclick='get_sessionobject().select_object(this,""ContactTexts""); return false;' ")
                    mybuilder.Append("style='width:20px; margin-right:4px'>")
                    mybuilder.Append("&nbsp;")
                    mybuilder.Append("</div>")
                    mybuilder.Append("<div class='processingmessage'>")
                    mybuilder.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_PROCESSING", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)))
                    mybuilder.Append("</div>")
                    mybuilder.Append("<div class='g-float-left' style='color:#606060; font-size:13px;  font-weight:bold; margin-top:2px; '>")
                    mybuilder.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)))
                    mybuilder.Append("</div>")
                    mybuilder.Append("<div class=""addinfocontainer""></div>")
                    mybuilder.Append("</div>")
                End If

                contact_detail_texts = mybuilder.ToString

                mybuilder.Clear()
                ' The visits header appears at most once. It is emitted for the first vperson with
                ' parvw "AP" whose kunde equals the contact's partner as stored, with no stripping
                ' of leading zeros here. If no vperson matches, contact_detail_visits is an empty
                ' string.
                For Each myvperson As vperson In vpersons

                    If (myvperson.parvw = "AP") AndAlso (myvperson.kunde = mycontact.partner) Then
                        'Visits Anzeigen
                        mybuilder.Append("<div class=""container"" ")
                        mybuilder.Append("style='width:100%; padding-bottom:0px; padding-top:4px; clear:both;'>")
                        mybuilder.Append("<div class='arrowplus' ")
                        mybuilder.Append("ontouchstart='get_sessionobject().select_object(this,""ContactVisits""); return false;' ")
                        mybuilder.Append("onclick='get_sessionobject().select_object(this,""ContactVisits""); return false;' ")
                        mybuilder.Append("style='width:20px; margin-right:4px'>")
                        mybuilder.Append("&nbsp;")
                        mybuilder.Append("</div>")
                        mybuilder.Append("<div class='processingmessage'>")
                        mybuilder.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_VISITS_PROCESSING", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)))
                        mybuilder.Append("</div>")
                        mybuilder.Append("<div class='g-float-left' style='color:#606060; font-size:13px;  font-weight:bold; margin-top:2px; '>")
                        mybuilder.Append(ic.MessageText("TEXTSTRING_VISITS", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
                        mybuilder.Append("</div>")
                        mybuilder.Append("<div class=""addinfocontainer""></div>")
                        mybuilder.Append("</div>")
                        Exit For
                    End If
                Next

                contact_detail_visits = mybuilder.ToString

                Exit For
            End If
        Next
        ' The change level goes up on every call, including when no contact matched. In that case
        ' the detail strings keep their previous values.
        contact_details_changelevel += 1
    End Sub

    Public Sub RequestContactTexts()

        Dim contact_partner As String
        contact_partner = dictionary.GetItem("PARTNER")
        ' For the matching contact, each text gets a fresh two-line input: the partner first, then
        ' the tdid. The request is issued with the flag True, and the output lists are read only
        ' after RfcExecuteDeferredCalls has run.
        For Each mycontact As contact In contacts
            If (contact_partner.TrimStart("0") = mycontact.partner.TrimStart("0")) Then

                For Each mycontacttext As contacttext In mycontact.texts
                    ' Both lists are cleared before each request, so output from an earlier call
                    ' cannot mix into the new text.
                    mycontacttext.contacttexts_input.Clear()
                    mycontacttext.contacttexts_output.Clear()
                    Dim singlestring As simplestring

                    singlestring = mycontacttext.contacttexts_input.AddNew
                    singlestring.content = mycontact.partner

                    singlestring = mycontacttext.contacttexts_input.AddNew
                    singlestring.content = mycontacttext.tdid

                    ic.RfcRequest("CIS.CONTACT_TEXT", "S", mycontacttext.contacttexts_input, mycontacttext.contacttexts_output, True, "")

                Next
                Exit For
            End If

        Next
        ' Any messages from the executed calls are collected in rfcmessages.
        ic.RfcExecuteDeferredCalls(rfcmessages)


        Dim mybuilder = New StringBuilder
        mybuilder.Append("<div style='font-size:13px;'>")
        mybuilder.Append("<table class='showtextarea' style='width:100%; margin-right:20px;'>")

        ' This is a second pass over the same matching contact. It turns each text's output into
        ' table content and also stores it on the contacttext objects as tdtitle and tdtext.
        For Each mycontact As contact In contacts
            If (contact_partner.TrimStart("0") = mycontact.partner.TrimStart("0")) Then
                For Each mycontacttext As contacttext In mycontact.texts

                    Dim tdtext As String = ""
                    Dim counter As Integer = 0

                    For Each item As simplestring In mycontacttext.contacttexts_output
                        ' The first output line of each text is its title. It is HTML-encoded into
                        ' the first cell, and tdtext is reset. Every later line is appended to the
                        ' second cell.
                        If (counter = 0) Then
                            mycontacttext.tdtitle = item.content
                            mycontacttext.tdtext = ""
                            mybuilder.Append("<tr style='padding-bottom:10px;'><td style='width:180px; vertical-align:top;'>" & HttpUtility.HtmlEncode(mycontacttext.tdtitle) & "</td><td>")
                        Else
                            Dim refined As String = ""
                            ' Paragraph tags become styled DIVs. A line that is exactly an empty
                            ' paragraph "<P></P>" gets a "<br>" inside, so it still takes up a
                            ' visible line. Any other line keeps its content with only the tags
                            ' swapped. The two conditions exclude each other, so exactly one
                            ' branch sets refined.
                            If (item.content.Trim = "<P></P>") Then
                                refined = item.content.Replace("<P>", "<DIV style='margin-bottom:5px;'> <br> ").Replace("</P>", "</DIV>")
                            End If
                            If (item.content.Trim <> "<P></P>") Then
                                refined = item.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>")
                            End If

                            mycontacttext.tdtext += refined
                            mybuilder.Append(refined)

                        End If
                        counter += 1
                    Next


                Next
                Exit For
            End If
        Next
        mybuilder.Append("</table>")
        mybuilder.Append("</div>")

        contact_all_texts = mybuilder.ToString
        ' The change level is raised even when no contact matched, in which case the table is
        ' empty.
        Me.contact_all_texts_changelevel += 1
    End Sub

    Public Sub RequestContactVisits()
        Dim contact_partner As String
        contact_partner = dictionary.GetItem("PARTNER")

        ' The dictionary acts as a set of vbeln values from "AP" vpersons whose kunde matches the
        ' requested partner, with leading zeros stripped on both sides.
        Dim myhash As New Dictionary(Of String, Boolean)
        For Each myvperson As vperson In vpersons
            If (myvperson.parvw = "AP") AndAlso (myvperson.kunde.TrimStart("0") = contact_partner.TrimStart("0")) Then
                myhash.Add(myvperson.vbeln, True)
            End If
        Next
        allvisits.Clear()
        ' allvisits is refilled from allvisitsdb, keeping only visits whose visitid matches one of
        ' those vbeln values exactly.
        For Each visit As Object In allvisitsdb
            Dim cvisit As customervisit = DirectCast(visit, customervisit)
            If (myhash.ContainsKey(cvisit.visitid)) Then
                allvisits.Add(cvisit)
            End If
        Next

    End Sub

    Public Sub build_customer_hierarchy()

        ' Children are grouped under the key hkunnr + "." + vkorg. For example, hkunnr "100" with
        ' vkorg "1000" gives "100.1000". Rows with an empty hkunnr are stored in
        ' customerhierarchy_all but are not grouped under any parent.
        Dim customerhash As New Dictionary(Of String, List(Of customerhierarchy))
        customerhierarchy_html = ""

        ' Both collections and the HTML are reset, so each call starts from the current
        ' customerhierarchy_output only.
        customerhierarchy_all.Clear()
        customerhierarchy_view.Clear()

        For Each item In customerhierarchy_output
            Dim singlestring As String() = item.content.Split(vbTab)
            Dim mycustomer As customerhierarchy = DirectCast(customerhierarchy_all.AddNew(), customerhierarchy)
            mycustomer.kunnr = singlestring(0).Trim
            mycustomer.vkorg = singlestring(1).Trim
            mycustomer.hkunnr = singlestring(2).Trim
            mycustomer.vtweg = singlestring(3).Trim
            mycustomer.spart = singlestring(4).Trim
            mycustomer.name1 = singlestring(5).Trim
            mycustomer.pstlz = singlestring(6).Trim
            mycustomer.ort01 = singlestring(7).Trim
            mycustomer.land1 = singlestring(8).Trim
            mycustomer.ktokd = singlestring(9).Trim

            If (mycustomer.hkunnr <> "") Then
                Dim mykey As String = mycustomer.hkunnr + "." + mycustomer.vkorg
                If (customerhash.ContainsKey(mykey)) Then
                    customerhash(mykey).Add(mycustomer)
                Else
                    Dim newlist As New List(Of customerhierarchy)
                    newlist.Add(mycustomer)
                    customerhash.Add(mykey, newlist)
                End If
            End If

        Next

        ' rootnode is first element in customerhierarchy_all

        If (customerhierarchy_all.Count < 2) Then
            ' With zero or one row, there is no hierarchy to show. A single italic message is
            ' produced instead, and the tree is not built.
            customerhierarchy_html = "<span style='padding-left:45px;'><i>" + ic.MessageText("TEXTSTRING_KEINE_HIERARCHIE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) + " </i></span>"
            Exit Sub
        End If

        ' The first row is treated as the root. It is added to the view first, then build_subnodes
        ' receives the grouping together with the starting value 0.
        Dim rootnode As customerhierarchy = DirectCast(customerhierarchy_all(0), customerhierarchy)
        customerhierarchy_view.Add(rootnode)
        rootnode.build_subnodes(0, customerhash)

        customerhierarchy_html += "<ul style='padding-left:10px;list-style: none;'>"
        ' ColorTranslator.ToHtml turns RGB 250,250,250 into "#FAFAFA", the background of each list
        ' item.
        Dim bgcolor As String = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(250, 250, 250))
        ' Each entry in customerhierarchy_view becomes one list item, in view order. Each item's
        ' HTML comes from build_text_html(1).
        For Each item As customerhierarchy In customerhierarchy_view
            customerhierarchy_html += ("<li style='min-height:22px;background-color:" + bgcolor + "; margin-top:10px;'>" + item.build_text_html(1) + "</li>")
        Next
        customerhierarchy_html += "</ul>"

    End Sub

    Public Sub build_myvisits()
        Dim mystringhash As New Dictionary(Of String, Boolean)
        ' Results and both request lists are cleared up front. If the method exits early, myvisits
        ' therefore stays empty.
        myvisits.Clear()

        myvisitscalendar_input.Clear()
        myvisitscalendar_output.Clear()

        Dim myfromdate As DateTime = Date.Today
        Dim mytodate As DateTime = Date.Today

        Dim selectiondate As DateTime = Date.Today

        Dim weekstart As DateTime = Date.Today
        ' Steps back one day at a time until Monday. For example, on a Thursday it goes back three
        ' days, and on a Monday it does not move.
        While (Not (weekstart.DayOfWeek = DayOfWeek.Monday))
            weekstart = weekstart.AddDays(-1)
        End While

        ' The filter code sets the date range. For "w00" the range is Monday through Sunday of
        ' this week, and for "w01" it is next Monday through next Sunday. An unknown code keeps
        ' both dates at today.
        Select Case (myvisits_filter)
            Case "w00"
                ' current week
                myfromdate = weekstart
                mytodate = weekstart.AddDays(6)
            Case "w01"
                ' next week
                myfromdate = weekstart.AddDays(7)
                mytodate = weekstart.AddDays(13)
            Case "d0"
                ' current day    
                myfromdate = selectiondate
                mytodate = selectiondate
            Case "d1"
                'tomorrow
                myfromdate = selectiondate.AddDays(1)
                mytodate = myfromdate
            Case "d6+"
                'next 6 days
                myfromdate = selectiondate.AddDays(1)
                mytodate = myfromdate.AddDays(5)
            ' The range runs from tomorrow to three months after tomorrow. For example, from the
            ' 2nd of a month to the 2nd three months later.
            Case "m3+"
                myfromdate = selectiondate.AddDays(1)
                mytodate = myfromdate.AddMonths(3)
            Case "d30" ' next 30 days from today
                myfromdate = selectiondate
                mytodate = selectiondate.AddDays(30)
            Case "x30" ' 30 days backward and forward
                myfromdate = selectiondate.AddDays(-30)
                mytodate = selectiondate.AddDays(30)
            Case "mx3" ' 3 months backward and forward
                myfromdate = selectiondate.AddMonths(-3)
                mytodate = selectiondate.AddMonths(3)
            Case "mx6" ' 6 months backward and forward
                myfromdate = selectiondate.AddMonths(-6)
                mytodate = selectiondate.AddMonths(6)
            Case "yx1" ' 1 year backward and forward
                myfromdate = selectiondate.AddYears(-1)
                mytodate = selectiondate.AddYears(1)
            ' The range spans 100 years back and 100 years forward from today.
            Case "*" 'get all
                myfromdate = selectiondate.AddYears(-100)
                mytodate = selectiondate.AddYears(100)
        End Select

        Dim item As simplestring
        item = myvisitscalendar_input.AddNew()
        ' The request input is positional, so the order matters: from date, to date, sales
        ' organization list, vtweg list, spart list, person, ktast, ktaer, ktagr, ernam, then the
        ' CRM_AG, CRM_AP and CRM_ZM values. That makes 13 lines, with dates formatted as yyyyMMdd.
        item.content = myfromdate.ToString("yyyyMMdd")
        item = myvisitscalendar_input.AddNew()
        item.content = mytodate.ToString("yyyyMMdd")

        ' A non-empty configured list replaces the value from the dictionary. The same rule
        ' applies to vtweg and spart below.
        If (myuser.mycisconfig.visitvkorglist <> "") Then
            item = myvisitscalendar_input.AddNew()
            item.content = myuser.mycisconfig.visitvkorglist
        Else
            item = myvisitscalendar_input.AddNew()
            item.content = dictionary.GetItem("VKORG")
        End If

        If (myuser.mycisconfig.visitvtweglist <> "") Then
            item = myvisitscalendar_input.AddNew()
            item.content = myuser.mycisconfig.visitvtweglist
        Else
            item = myvisitscalendar_input.AddNew()
            item.content = dictionary.GetItem("VTWEG")
        End If

        If (myuser.mycisconfig.visitspartlist <> "") Then
            item = myvisitscalendar_input.AddNew()
            item.content = myuser.mycisconfig.visitspartlist
        Else
            item = myvisitscalendar_input.AddNew()
            item.content = dictionary.GetItem("SPART")
        End If

        ' When userselection_allvisits is set, the chosen myvisits_pernr is sent. Otherwise the
        ' user's own MYBPNUM is sent. If MYBPNUM is empty, the method returns before any request
        ' is made.
        If (myuser.mycisconfig.userselection_allvisits = True) Then
            item = myvisitscalendar_input.AddNew()
            item.content = myvisits_pernr
        Else
            Dim mybpnum As String = dictionary.GetItem("MYBPNUM")
            If (mybpnum = "") Then Exit Sub
            item = myvisitscalendar_input.AddNew()
            item.content = mybpnum
        End If

        item = myvisitscalendar_input.AddNew()
        item.content = myvisits_ktast

        item = myvisitscalendar_input.AddNew()
        item.content = myvisits_ktaer

        item = myvisitscalendar_input.AddNew()
        item.content = myvisits_ktagr

        item = myvisitscalendar_input.AddNew()
        item.content = myvisits_ernam


        Dim ag As String = dictionary.GetItem("CRM_AG")
        Dim ap As String = dictionary.GetItem("CRM_AP")
        Dim zm As String = dictionary.GetItem("CRM_ZM")
        item = myvisitscalendar_input.AddNew()
        item.content = ag
        item = myvisitscalendar_input.AddNew()
        item.content = ap
        item = myvisitscalendar_input.AddNew()
        item.content = zm

        ic.RfcRequest("CIS.MYVISITS", "S", myvisitscalendar_input, myvisitscalendar_output, False, "")
        For Each visit As simplestring In myvisitscalendar_output
            ' Each output row must have at least 16 tab-separated fields. vdateymd is derived from
            ' the parsed vdate as yyyy-MM-dd.
            Dim singlestring As String() = visit.content.Split(vbTab)
            Dim convisit As customervisit = DirectCast(myvisits.AddNew(), customervisit)
            convisit.visitid = singlestring(0).Trim
            convisit.ktaar = singlestring(1).Trim
            convisit.kunnr = singlestring(2).Trim
            convisit.vdate = parseDate(singlestring(3).Trim)
            convisit.vdateymd = convisit.vdate.ToString("yyyy-MM-dd")
            convisit.vtime = parseTime(singlestring(4).Trim)
            convisit.vdate2 = parseDate(singlestring(5).Trim)
            convisit.vtime2 = parseTime(singlestring(6).Trim)
            convisit.ktagr = singlestring(7).Trim
            convisit.ktast = singlestring(8).Trim
            convisit.ktaer = singlestring(9).Trim
            convisit.ktext = singlestring(10).Trim
            convisit.ernam = singlestring(11).Trim
            convisit.erdat = parseDate(singlestring(12).Trim)
            convisit.aenam = singlestring(13).Trim
            convisit.aedat = parseDate(singlestring(14).Trim)
            convisit.erpvbeln = singlestring(15).Trim

            ' A time longer than five characters is cut to its first five, so a value like
            ' "14:30:00" becomes "14:30".
            If (convisit.vtime.Length > 5) Then
                convisit.vtime = convisit.vtime.Substring(0, 5)
            End If

            If (convisit.vtime2.Length > 5) Then
                convisit.vtime2 = convisit.vtime2.Substring(0, 5)
            End If

            ' add customer to client list
            If (mystringhash.ContainsKey(convisit.kunnr) = False) Then
                mystringhash.Add(convisit.kunnr, True)
            End If
        Next
        add_new_client_list(mystringhash.Keys.ToList)
        sort_myvisits()

    End Sub
    Public Sub filter_myvisits()
        ' Changing the filter re-runs the full build, including a new request.
        build_myvisits()
    End Sub
    Public Sub sort_myvisits()
        myvisits.Sort(myvisits_sort)
        ' Sorting changes the positions of the visits, so the selected index has to be worked out
        ' again afterwards.
        myvisits_set_selected()
    End Sub
    Public Sub myvisits_set_selected()
        ' "-1" means no selection. Otherwise the value is the position in myvisits joined by "#"
        ' to the current tick count, for example "2#" followed by the ticks. The tick count makes
        ' the value differ on each call even when the position is the same. The loop does not stop
        ' at a match, so the last matching visit wins.
        selected_visit_number = CStr(-1)
        If (selected_visit_id <> "") Then
            Dim count As Integer = 0
            For Each item As customervisit In myvisits
                If (item.visitid.TrimStart("0") = selected_visit_id.TrimStart("0")) Then
                    selected_visit_number = count.ToString + "#" + System.DateTime.Now.Ticks.ToString
                End If
                count += 1
            Next
        End If
    End Sub

    Public Sub sort_allvisits()
        allvisits.Sort(allvisits_sort)
    End Sub

    Public Sub sort_salesareas()
        salesareas.Sort(salesareas_sort)
    End Sub

    Public Sub sort_serviceorders()
        ' keydictionary is called with the action parameter before EQUNR and TABLESORTBY are read
        ' from the dictionary.
        dictionary.keydictionary(ic.ActionParameter())

        Dim equnr As String = dictionary.GetItem("EQUNR")
        Dim sortby As String = dictionary.GetItem("TABLESORTBY")

        ' A different equipment number replaces equipment_detail with a new equipment that has
        ' only equnr set. The sort key is then applied, and that object is sorted.
        If (equipment_detail.equnr <> equnr) Then
            equipment_detail = New equipment
            equipment_detail.equnr = equnr
        End If
        equipment_detail.serviceorders_sort = sortby
        equipment_detail.sort_serviceorders()


    End Sub

    Public Sub sort_pdfdocuments()
        pdfdocuments.Sort(pdfdocuments_sort)
    End Sub

    Public Sub build_dropdown_myvisits_ernam()
        ' Both dropdown entry points share the same builder, so ernam and pernr are built
        ' together.
        build_dropdown_myvisits_ernam_pernr()
    End Sub

    Public Sub build_dropdown_myvisits_pernr()
        build_dropdown_myvisits_ernam_pernr()
    End Sub
End Class
