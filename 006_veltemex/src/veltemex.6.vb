' Loads the user's customer list and visit calendar through backend RFC calls and keeps them in
' the class's shared folders. Customer rows come back as tab-separated strings, are parsed into
' mycustomer entries, then sorted, paged and filtered. The calendar merges server visits with
' pending local edits held in myvisitscalendar_upd, then marks which contacts and visits belong to
' the current kunnr. mycustomers_input and mycustomers_output are shared by several methods, and
' each method clears both before building its request. Customers that are referenced but missing
' from the list are fetched one at a time by add_new_client, which re-sorts the list and resets
' its filters.
Imports System.Text
Imports System.Web

Imports NormeLor.S10
Imports NormeLor.conversion
Imports NormeLor.Collections
Imports guinet
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CompilerServices
Imports ChartDirector

Partial Public Class veltemex
    Inherits S10_veltemex


    ''' <summary>
    ''' Loads the full customer list once per mycustomers_all_read flag. The flag is set before
    ''' loading, so an RFC that fails still leaves the list marked as read. When addon_myclients
    ''' supplies its own list, the standard RFC is skipped, but the snapshot and the
    ''' current-customer addition at the end still run.
    ''' </summary>
    Sub build_mycustomers_all()

        If mycustomers_all_read Then Return
        mycustomers_all_read = True

        If Not addon_myclients() Then


            ' Setze vkorg, vtweg, spart und kunnr-search des users als filter
            mycustomers_input.Clear()
            mycustomers_output.Clear()
            ' The request is a plain positional list: MYBPNUM, VKORG, VTWKU and SPAKU, then the
            ' three visit lists, then CONFIG_DEFAULT_PARVW_VE and the three CRM keys. The list is
            ' sent in exactly this order, so reordering changes what the RFC receives.
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("MYBPNUM")
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWKU")
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPAKU")
            ' A non-empty user config list replaces the dictionary value. An empty list falls back
            ' to the dictionary entry.
            If myuser.mycisconfig.visitvkorglist <> "" Then
                CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvkorglist
            Else
                CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
            End If
            If myuser.mycisconfig.visitvtweglist <> "" Then
                CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvtweglist
            Else
                CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWEG")
            End If
            If myuser.mycisconfig.visitspartlist <> "" Then
                CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitspartlist
            Else
                CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPART")
            End If

            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_PARVW_VE")



            Dim AG, AP, ZM As String
            AG = dictionary.GetItem("CRM_AG")
            AP = dictionary.GetItem("CRM_AP")
            ZM = dictionary.GetItem("CRM_ZM")
            CType(mycustomers_input.AddNew(), simplestring).content = AG
            CType(mycustomers_input.AddNew(), simplestring).content = AP
            CType(mycustomers_input.AddNew(), simplestring).content = ZM

            ' The output holds one tab-separated string per customer in mycustomers_output.
            ic.RfcRequest("CIS.MYCUSTOMERS", "S", mycustomers_input, mycustomers_output, False, "")

            mycustomers_all.Clear()
            For Each e As simplestring In mycustomers_output
                ' Each row needs at least 20 columns (indices 0 to 19), or the indexing below
                ' throws. Columns 20 to 24 are optional.
                Dim a() As String = e.content.Split(vbTab)
                Dim cust = CType(mycustomers_all.AddNew(), mycustomer)
                cust.kunnr = a(0)
                cust.name1 = a(1)
                cust.ort01 = a(2)
                cust.land1 = a(3)

                ' A date column made only of zeros and blanks, such as eight zeros, leaves the
                ' date unset instead of being parsed.
                If a(4).Trim("0"c).Trim <> "" Then cust.prevvisit1 = parseDate(a(4).Trim)
                If a(5).Trim("0"c).Trim <> "" Then cust.prevvisit2 = parseDate(a(5).Trim)
                If a(6).Trim("0"c).Trim <> "" Then cust.prevvisit3 = parseDate(a(6).Trim)
                If a(7).Trim("0"c).Trim <> "" Then cust.nextvisit1 = parseDate(a(7).Trim)

                cust.stras = a(8).Trim
                ' The region is prefixed with the country, so the same region code under two
                ' countries gives distinct keys, e.g. land1 "DE" with region "09" gives "DE.09".
                cust.regio = cust.land1 + "." + a(9).Trim
                cust.land1text = a(10).Trim
                cust.regiotext = a(11).Trim
                ' A country with no region text shows the country text instead.
                If cust.regiotext = "" Then cust.regiotext = cust.land1text

                cust.visitid1 = a(12).Trim
                cust.visitid2 = a(13).Trim
                cust.visitid3 = a(14).Trim
                cust.visitid4 = a(15).Trim

                cust.pstlz = a(16).Trim
                cust.name2 = a(17).Trim
                cust.name3 = a(18).Trim

                cust.klabc = a(19).Trim

                ' The customer group fields are read only when the row has more than 20 columns.
                If a.Length > 20 Then
                    cust.kvgr1 = a(20).Trim
                    cust.kvgr2 = a(21).Trim
                    cust.kvgr3 = a(22).Trim
                    cust.kvgr4 = a(23).Trim
                    cust.kvgr5 = a(24).Trim
                End If


            Next

            ' Sorting also resets paging. The rebuild then clears every filter back to "all" and
            ' "*".
            sort_mycustomers()
            rebuild_mycustomers()
        End If
        ' The snapshot is taken after both the addon path and the RFC path, so
        ' mycustomers_all_start mirrors what was loaded.
        build_mycustomers_complete()
        ' Makes sure the current kunnr is in the list even when the user's list lacks it, unless
        ' restriction_mycustomers is set.
        add_new_client(kunnr)
    End Sub

    ''' <summary>
    ''' Resets the view to the first page and clears every filter to its wildcard, then filters
    ''' again. For example, a mycustomers_max_display of 50 gives from 1, to 50 and step 50.
    ''' </summary>
    Sub rebuild_mycustomers()
        mycustomers_display_from = 1
        mycustomers_display_to = mycustomers_max_display
        mycustomers_display_step = mycustomers_max_display
        mycustomers_filter = "all"
        mycustomers_region = "*"
        mycustomers_pstlz = "*"
        mycustomers_ort01 = "*"
        mycustomers_kvgr1 = "*"
        mycustomers_kvgr2 = "*"
        mycustomers_kvgr3 = "*"
        mycustomers_kvgr4 = "*"
        mycustomers_kvgr5 = "*"

        filter_mycustomers()
    End Sub


    ''' <summary>
    ''' Resets only the paging window and keeps the current filter values, then filters again.
    ''' </summary>
    Sub filter_mycustomers_start()
        mycustomers_display_from = 1
        mycustomers_display_to = mycustomers_max_display
        mycustomers_display_step = mycustomers_max_display
        filter_mycustomers()
    End Sub

    ''' <summary>
    ''' Rebuilds mycustomers_all_start from the current contents of mycustomers_all, in their
    ''' current order.
    ''' </summary>
    Sub build_mycustomers_complete()
        mycustomers_all_start.Clear()
        For Each c As mycustomer In mycustomers_all
            mycustomers_all_start.Add(c)
        Next
    End Sub

    ''' <summary>
    ''' Fetches contacts for the current kunnr using the shared customer buffers, so any previous
    ''' request or result in them is lost. Every contact starts inactive ("N");
    ''' merge_myvisitscalendar later sets "X" on contacts that appear in displayed visits.
    ''' </summary>
    Sub build_mycontactscalendar()
        mycustomers_input.Clear()
        mycustomers_output.Clear()
        CType(mycustomers_input.AddNew, simplestring).content = kunnr
        ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", mycustomers_input, mycustomers_output, False, "")

        mycontactscalendar.Clear()
        For Each a As simplestring In mycustomers_output
            Dim s() As String
            s = a.content.Split(vbTab)
            Dim c = CType(mycontactscalendar.AddNew, contact)
            c.fill_contact_from_interface(s)
            c.active = "N"
        Next

    End Sub

    ''' <summary>
    ''' The two range bounds go through parseDate and are sent as yyyyMMdd. The fallbacks for the
    ''' second and third lists here are VTWKU and SPAKU, unlike the customer requests, which use
    ''' VTWEG and SPART.
    ''' </summary>
    Sub build_myvisitscalendar()
        myvisitscalendar_input.Clear()
        myvisitscalendar_output.Clear()
        CType(myvisitscalendar_input.AddNew, simplestring).content = parseDate(myvisitscalendar_fromdate).ToString("yyyyMMdd")
        CType(myvisitscalendar_input.AddNew, simplestring).content = parseDate(myvisitscalendar_todate).ToString("yyyyMMdd")
        If myuser.mycisconfig.visitvkorglist <> "" Then
            CType(myvisitscalendar_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvkorglist
        Else
            CType(myvisitscalendar_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        End If
        If myuser.mycisconfig.visitvtweglist <> "" Then
            CType(myvisitscalendar_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvtweglist
        Else
            CType(myvisitscalendar_input.AddNew(), simplestring).content = dictionary.GetItem("VTWKU")
        End If
        If myuser.mycisconfig.visitspartlist <> "" Then
            CType(myvisitscalendar_input.AddNew(), simplestring).content = myuser.mycisconfig.visitspartlist
        Else
            CType(myvisitscalendar_input.AddNew(), simplestring).content = dictionary.GetItem("SPAKU")
        End If
        ' This request has its own order: the two dates, the three lists, MYBPNUM,
        ' CONFIG_DEFAULT_HCI and the three CRM keys.
        CType(myvisitscalendar_input.AddNew, simplestring).content = dictionary.GetItem("MYBPNUM")
        CType(myvisitscalendar_input.AddNew(), simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_HCI")
        Dim AG, AP, ZM As String
        AG = dictionary.GetItem("CRM_AG")
        AP = dictionary.GetItem("CRM_AP")
        ZM = dictionary.GetItem("CRM_ZM")
        CType(myvisitscalendar_input.AddNew(), simplestring).content = AG
        CType(myvisitscalendar_input.AddNew(), simplestring).content = AP
        CType(myvisitscalendar_input.AddNew(), simplestring).content = ZM

        ic.RfcRequest("CIS.VISITLIST", "S", myvisitscalendar_input, myvisitscalendar_output, False, "")

        ' The merge always runs, so pending local edits still show even when the RFC returns no
        ' rows.
        merge_myvisitscalendar()
    End Sub

    ''' <summary>
    ''' Rebuilds myvisitscalendar from the last RFC output plus the pending local edits in
    ''' myvisitscalendar_upd. It reads the stored output, so it can run again without a new RFC.
    ''' </summary>
    Sub merge_myvisitscalendar()
        myvisitscalendar.Clear()
        'Ergänze das Ergebnis um die loaded Visits

        For Each visit As customervisit In myvisitscalendar_upd
            ' Clearing is_added means only matches found in this pass mark a pending edit as
            ' already merged.
            visit.is_added = False
        Next

        For Each e As simplestring In myvisitscalendar_output
            Dim a() As String = e.content.Split(vbTab)
            Dim visit As customervisit
            visit = New customervisit

            visit.is_from_calendar = True

            ' Column layout: id, customer, start date and time, end date and time, four
            ' classification fields, text, contacts, type and ERP document.
            visit.visitid = a(0).Trim()
            visit.kunnr = a(1).Trim()

            visit.vdate = parseDate(a(2).Trim)
            visit.vdateymd = visit.vdate.ToString("yyyy-MM-dd")
            visit.vtime = parseTime(a(3).Trim())
            visit.vdate2 = parseDate(a(4).Trim)
            visit.vtime2 = parseTime(a(5).Trim())


            visit.ktagr = a(6).Trim
            visit.ktast = a(7).Trim
            visit.ktaer = a(8).Trim
            visit.ktext = a(9).Trim

            visit.contacts = a(10).Trim

            visit.ktaar = a(11).Trim()
            visit.erpvbeln = a(12).Trim()

            ' A row with neither a visit id nor a customer is treated as a holiday entry.
            If visit.visitid = "" And visit.kunnr = "" Then
                visit.is_holiday = True
            End If

            ' Times are cut to HH:mm, so "14:30:00" becomes "14:30".
            If visit.vtime.Length > 5 Then visit.vtime = visit.vtime.Substring(0, 5)
            If visit.vtime2.Length > 5 Then visit.vtime2 = visit.vtime2.Substring(0, 5)

            ' Midnight is treated as unset, so start defaults to 09:00 and end to 10:00.
            If visit.vtime = "00:00" Then visit.vtime = "09:00"
            If visit.vtime2 = "00:00" Then visit.vtime2 = "10:00"

            ' A zero-length visit is stretched to one hour. For example, 14:15 gives an end of
            ' 15:15, while 23:30 gives hour 24, which wraps to 00:30 with the end date moved to
            ' the next day.
            If visit.vtime = visit.vtime2 AndAlso visit.vdate = visit.vdate2 Then
                Dim i As Integer

                i = CInt(visit.vtime.Substring(0, 2))
                i = i + 1
                If i > 23 Then
                    i = 0
                    visit.vdate2 = visit.vdate.AddDays(1)
                End If

                visit.vtime2 = i.ToString("00") & visit.vtime.Substring(2, 3)

            End If

            ' A holiday gets an id built from its date's ticks, so matching against pending edits
            ' still works. Its text is moved into name1 for display.
            If visit.is_holiday Then
                'Visitid wie beim Flight
                visit.visitid = visit.vdate.Ticks.ToString
                visit.name1 = visit.ktext
                visit.ktext = ""
            Else
                ' May start an RFC and, if a customer is added, re-sort the customer list and
                ' reset its filters before the lookup below.
                add_new_client(visit.kunnr)
                ' Address data is copied from the first customer whose kunnr matches exactly,
                ' leading zeros included. With no match these fields are left untouched.
                For Each dcustomer As mycustomer In mycustomers_all
                    If dcustomer.kunnr = visit.kunnr Then
                        visit.name1 = dcustomer.name1
                        visit.ort01 = dcustomer.ort01
                        visit.pstlz = dcustomer.pstlz
                        visit.stras = dcustomer.stras
                        Exit For
                    End If
                Next
            End If

            Dim is_deleted = False
            Dim unchanged_upd As New List(Of customervisit)

            ' Each server visit is compared with the pending local edits that share its visit id.
            For Each vis As customervisit In myvisitscalendar_upd
                If vis.visitid = visit.visitid Then


                    If vis.is_deleted Then
                        is_deleted = True
                    Else
                        'prüfe ob eine Änderung ohne Löschung vorliegt
                        Dim dateok As Boolean = False
                        ' The dates, times and text must all be equal. Contacts are compared
                        ' separately through their sorted ids.
                        If visit.vdate = vis.vdate AndAlso visit.vdateymd = vis.vdateymd AndAlso visit.vtime = vis.vtime AndAlso visit.vdate2 = vis.vdate2 AndAlso visit.vtime2 = vis.vtime2 AndAlso visit.ktext = vis.ktext Then dateok = True

                        ' The local edit takes precedence: it is copied onto the server visit.
                        ' Setting is_added stops the edit from being added a second time in the
                        ' loop after this one.
                        If Not dateok OrElse visit.sorted_contact_ids() <> vis.sorted_contact_ids() Then
                            visit.ic.Copy(vis)
                            visit.is_changed = True
                            vis.is_added = True
                        Else
                            ' A pending edit that already matches the server is no longer pending.
                            ' Such edits are collected and removed after the loop, because the
                            ' list cannot change while it is being enumerated.
                            unchanged_upd.Add(vis)
                        End If


                    End If
                End If
            Next

            For Each vis As customervisit In unchanged_upd
                myvisitscalendar_upd.Remove(vis)
            Next

            ' A visit marked deleted locally, or one that is not calendar-relevant, is left out of
            ' the display.
            If visit.is_calendar_relevant() AndAlso Not is_deleted Then
                myvisitscalendar.Add(visit)
            End If

        Next

        For Each visit As customervisit In myvisitscalendar_upd
            ' Adds pending edits that are new or matched no server row, provided they are
            ' relevant, not deleted and dated inside the requested range. This range check uses
            ' CDate on the stored bounds, not parseDate.
            If (visit.is_new Or (Not visit.is_added)) AndAlso visit.is_calendar_relevant() AndAlso Not (visit.is_deleted) AndAlso (visit.vdate >= CDate(myvisitscalendar_fromdate)) AndAlso (visit.vdate <= CDate(myvisitscalendar_todate)) Then
                myvisitscalendar.Add(visit)
            End If
        Next


        ' mycontactscalendar2 is refilled on every merge, and every contact is first reset to "N".
        mycontactscalendar2.Clear()

        For Each cnt As contact In mycontactscalendar
            mycontactscalendar2.Add(cnt)
            cnt.active = "N"
            For Each visit As customervisit In myvisitscalendar
                ' Leading zeros are ignored on both sides. For example, partner "0000000012" is
                ' looked up as "12=" inside the visit's contacts string.
                If visit.kunnr.TrimStart("0"c) = cnt.customer.TrimStart("0"c) AndAlso visit.contacts.Contains(cnt.partner.TrimStart("0"c) + "=") Then
                    cnt.active = "X"
                End If
            Next
        Next

        For Each visit As customervisit In myvisitscalendar
            ' Visits belonging to the current kunnr are flagged for highlighting, with leading
            ' zeros ignored.
            If visit.kunnr.TrimStart("0"c) = kunnr.TrimStart("0"c) Then
                visit.highlight = "X"
            Else
                visit.highlight = ""
            End If
        Next

        ' Bumped on every merge, so a change in the value shows that the calendar was rebuilt.
        myvisitscalendar_changelevel = myvisitscalendar_changelevel + 1

    End Sub

    Sub build_calendar_update_count()
        ' Counts the edits still pending after the last merge, since unchanged ones were removed
        ' there.
        calendar_update_count = myvisitscalendar_upd.Count
    End Sub

    ''' <summary>
    ''' Builds pipe-separated dropdown entries. An empty search keeps every customer. Otherwise, the
    ''' name and city fields are matched in lower case, while the postal code is matched against the
    ''' raw search string.
    ''' </summary>
    Sub build_dropdown_kunnr_calendar()

        build_mycustomers()
        Dim sb = New StringBuilder
        Dim s As String = search_calendar.Trim.ToLower
        For Each c As mycustomer In mycustomers_all
            If s <> "" AndAlso Not c.pstlz.Contains(search_calendar) AndAlso Not c.ort01.ToLower.Contains(s) AndAlso Not c.name1.ToLower.Contains(s) AndAlso Not c.name2.ToLower.Contains(s) AndAlso Not c.name3.ToLower.Contains(s) Then Continue For
            ' The entry format is, for example, kunnr "0000012345" giving "12345 name1 name2
            ' name3, stras -> 12345|", with a trailing pipe after every entry.
            sb.Append(c.kunnr.TrimStart("0"c) & " " + c.name1 + " " + c.name2 + " " + c.name3 + ", " + c.stras + " -> " + c.kunnr.TrimStart("0"c) & "|")
        Next
        dropdown_kunnr_calendar = sb.ToString()
    End Sub

    ''' <summary>
    ''' Returns False when MyClients reports no list of its own, and the caller then loads customers
    ''' through the standard RFC. Otherwise it loads exactly the numbers left in k, with filter
    ''' "all" and sort "kunnr".
    ''' </summary>
    Function addon_myclients() As Boolean

        Dim k() As String
        k = New String() {}

        If Not MyClients(k) Then Return False


        mycustomers_filter = "all"
        mycustomers_sort = "kunnr"

        Dim customerlist As New List(Of String)

        For Each customer In k
            customerlist.Add(customer)
        Next

        new_client_list(customerlist)

        Return True

    End Function

    ''' <summary>
    ''' Sends the same parameters as the full customer request except the partner function, followed
    ''' by each trimmed customer number. The folder is emptied only after the RFC returns and is
    ''' refilled using the same column layout.
    ''' </summary>
    Sub new_client_list_to_folder(customernumbers As List(Of String), customerfolder As NormeLor.Folder)
        'Setze vkorg, vtweg, spart als filter

        mycustomers_input.Clear()
        mycustomers_output.Clear()


        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("MYBPNUM")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWKU")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPAKU")
        If myuser.mycisconfig.visitvkorglist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvkorglist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        End If
        If myuser.mycisconfig.visitvtweglist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvtweglist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWEG")
        End If
        If myuser.mycisconfig.visitspartlist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitspartlist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPART")
        End If
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_AG")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_AP")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_ZM")

        For Each customernumber As String In customernumbers
            CType(mycustomers_input.AddNew(), simplestring).content = customernumber.Trim
        Next


        ic.RfcRequest("CIS.MYCUSTOMERSINFO", "S", mycustomers_input, mycustomers_output, False, "")

        customerfolder.Clear()

        For Each e As simplestring In mycustomers_output
            Dim a() As String = e.content.Split(vbTab)
            Dim cust = CType(customerfolder.AddNew(), mycustomer)
            cust.kunnr = a(0)
            cust.name1 = a(1)
            cust.ort01 = a(2)
            cust.land1 = a(3)

            If a(4).Trim("0"c).Trim <> "" Then cust.prevvisit1 = parseDate(a(4).Trim)
            If a(5).Trim("0"c).Trim <> "" Then cust.prevvisit2 = parseDate(a(5).Trim)
            If a(6).Trim("0"c).Trim <> "" Then cust.prevvisit3 = parseDate(a(6).Trim)
            If a(7).Trim("0"c).Trim <> "" Then cust.nextvisit1 = parseDate(a(7).Trim)

            cust.stras = a(8).Trim
            cust.regio = cust.land1 + "." + a(9).Trim
            cust.land1text = a(10).Trim
            cust.regiotext = a(11).Trim
            If cust.regiotext = "" Then cust.regiotext = cust.land1text

            cust.visitid1 = a(12).Trim
            cust.visitid2 = a(13).Trim
            cust.visitid3 = a(14).Trim
            cust.visitid4 = a(15).Trim

            cust.pstlz = a(16).Trim
            cust.name2 = a(17).Trim
            cust.name3 = a(18).Trim

            cust.klabc = a(19).Trim

            If a.Length > 20 Then
                cust.kvgr1 = a(20).Trim
                cust.kvgr2 = a(21).Trim
                cust.kvgr3 = a(22).Trim
                cust.kvgr4 = a(23).Trim
                cust.kvgr5 = a(24).Trim
            End If
        Next

    End Sub


    ''' <summary>
    ''' Replaces mycustomers_all with the requested customers, then sorts and resets filters and
    ''' paging.
    ''' </summary>
    Sub new_client_list(customernumbers As List(Of String))
        new_client_list_to_folder(customernumbers, mycustomers_all)
        sort_mycustomers()
        rebuild_mycustomers()

    End Sub


    ''' <summary>
    ''' Missing visit dates are briefly replaced by mindate and maxdate so Sort can compare them. A
    ''' missing previous visit acts as the earliest date and a missing next visit as the latest.
    ''' </summary>
    Sub sort_mycustomers()

        Dim maxdate As Date = Date.ParseExact("29991231", "yyyyMMdd", Nothing)
        Dim mindate As Date = Date.ParseExact("19000101", "yyyyMMdd", Nothing)

        For Each c As mycustomer In mycustomers_all
            If c.Slot.prevvisit1.IsNull Then c.prevvisit1 = mindate
            If c.Slot.nextvisit1.IsNull Then c.nextvisit1 = maxdate
        Next

        mycustomers_all.Sort(mycustomers_sort)

        For Each c As mycustomer In mycustomers_all
            ' Any date equal to a sentinel is set back to null after sorting.
            If c.prevvisit1 = mindate Then c.Slot.prevvisit1.SetNull()
            If c.nextvisit1 = maxdate Then c.Slot.nextvisit1.SetNull()
        Next
        ' Sorting always returns the view to its first page, keeping the filters.
        filter_mycustomers_start()
    End Sub

    ''' <summary>
    ''' Appends one customer fetched by number. It does nothing when restriction_mycustomers is set
    ''' or when a kunnr already matches exactly, leading zeros included.
    ''' </summary>
    Sub add_new_client(newkunnr As String)
        If myuser.mycisconfig.restriction_mycustomers Then Exit Sub
        For Each cust As mycustomer In mycustomers_all
            If cust.kunnr = newkunnr Then Exit Sub
        Next

        Dim a() As String = New String() {newkunnr}
        mycustomers_input.Clear()
        mycustomers_output.Clear()

        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("MYBPNUM")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWKU")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPAKU")
        If myuser.mycisconfig.visitvkorglist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvkorglist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VKORG")
        End If
        If myuser.mycisconfig.visitvtweglist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitvtweglist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("VTWEG")
        End If
        If myuser.mycisconfig.visitspartlist <> "" Then
            CType(mycustomers_input.AddNew(), simplestring).content = myuser.mycisconfig.visitspartlist
        Else
            CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("SPART")
        End If
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_AG")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_AP")
        CType(mycustomers_input.AddNew(), simplestring).content = dictionary.GetItem("CRM_ZM")

        For Each customer As String In a
            CType(mycustomers_input.AddNew(), simplestring).content = customer.Trim
        Next


        ' The shared customer buffers are overwritten here, so this call must not run while
        ' another method still needs their contents.
        ic.RfcRequest("CIS.MYCUSTOMERSINFO", "S", mycustomers_input, mycustomers_output, False, "")

        For Each e As simplestring In mycustomers_output
            Dim x() As String = e.content.Split(vbTab)
            Dim cust = CType(mycustomers_all.AddNew(), mycustomer)
            cust.kunnr = x(0)
            ' " (*)" marks customers added individually rather than loaded with the user's list.
            cust.name1 = x(1) & " (*)"
            cust.ort01 = x(2)
            cust.land1 = x(3)

            If x(4).Trim("0"c).Trim <> "" Then cust.prevvisit1 = parseDate(x(4).Trim)
            If x(5).Trim("0"c).Trim <> "" Then cust.prevvisit2 = parseDate(x(5).Trim)
            If x(6).Trim("0"c).Trim <> "" Then cust.prevvisit3 = parseDate(x(6).Trim)
            If x(7).Trim("0"c).Trim <> "" Then cust.nextvisit1 = parseDate(x(7).Trim)

            cust.stras = x(8).Trim()
            cust.regio = cust.land1 + "." + x(9).Trim()

            cust.land1text = x(10).Trim
            cust.regiotext = x(11).Trim
            If cust.regiotext = "" Then cust.regiotext = cust.land1text

            cust.visitid1 = x(12).Trim()
            cust.visitid2 = x(13).Trim()
            cust.visitid3 = x(14).Trim()
            cust.visitid4 = x(15).Trim()

            cust.pstlz = x(16).Trim()
            cust.name2 = x(17).Trim
            cust.name3 = x(18).Trim()

            ' Customer group columns are not read for customers added this way.
            cust.klabc = x(19).Trim()
        Next

        ' After the dropdown refresh, the sort and rebuild reset any filters and paging the user
        ' had set.
        build_dropdown_kunnr_all()
        dropdown_kunnr_filter = ""

        sort_mycustomers()
        rebuild_mycustomers()

    End Sub


End Class
