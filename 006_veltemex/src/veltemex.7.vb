' Keeps the customer lists, their paged views, the performance list and the PDF export list of the
' session up to date. add_new_client_list asks the back end, through ic.RfcRequest, for customer
' numbers that are not yet in mycustomers_all, appends them there, and then rebuilds the dropdowns
' and the customer list. filter_mycustomers and filter_myperformance rebuild the visible page from
' the full lists on every call, counting matches and keeping only positions display_from to
' display_to. The *_page methods first move those bounds through table_scrolling, using the total
' left by the last filter run, and then refilter. The performance path runs from
' myperformance_select_clist to rebuild_mycustomers_performance and on to
' filter_myperformance_start. It picks a customer set, resets every selection parameter, then
' sorts and pages.
Imports System.IO
Imports NormeLor
Partial Public Class veltemex
    Inherits S10_veltemex

    Public Sub add_new_client_list(kunnrlist As List(Of String))
        '**********************************************
        ' add_new_client_list
        ' Dynamically add new kunnr from kunnrlist to mycustomers_all
        ' They may be newly created and not yet available in SAP
        '**********************************************
        ' parameter check
        If myuser.mycisconfig.restriction_mycustomers Then Exit Sub ' adding new kunnr not allowed due to restricted customer authorization
        ' check if the kunnrlist contains new kunnr (not already in mycustomers_all)
        For Each mycust As mycustomer In mycustomers_all
            ' This edits the caller's list in place, so afterwards it holds only the unknown
            ' numbers. Remove deletes only the first match, so a number listed twice is still kept
            ' once.
            If kunnrlist.Contains(mycust.kunnr) Then kunnrlist.Remove(mycust.kunnr) ' remove from kunnrlist of new kunnr
        Next
        ' When every number is already known, nothing is requested and the lists stay as they are.
        If kunnrlist.Count = 0 Then Exit Sub ' no new kunnr
        ' add new kunnr to mycustomers_all
        mycustomers_input.Clear()
        mycustomers_output.Clear()
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("MYBPNUM")
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("VKORG")
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("VTWKU")
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("SPAKU")
        ' A non-empty visit list from the user configuration takes the place of the dictionary's
        ' organisation value. The same rule holds for channel and division below.
        If myuser.mycisconfig.visitvkorglist <> "" Then
            CType(mycustomers_input.AddNew, simplestring).content = myuser.mycisconfig.visitvkorglist
        Else
            CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("VKORG")
        End If
        If myuser.mycisconfig.visitvtweglist <> "" Then
            CType(mycustomers_input.AddNew, simplestring).content = myuser.mycisconfig.visitvtweglist
        Else
            CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("VTWEG")
        End If
        If myuser.mycisconfig.visitspartlist <> "" Then
            CType(mycustomers_input.AddNew, simplestring).content = myuser.mycisconfig.visitspartlist
        Else
            CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("SPART")
        End If
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("CRM_AG")
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("CRM_AP")
        CType(mycustomers_input.AddNew, simplestring).content = dictionary.GetItem("CRM_ZM")
        ' Each number is trimmed before it is sent, so " 4711 " goes out as "4711".
        For Each kunnr As String In kunnrlist
            CType(mycustomers_input.AddNew, simplestring).content = kunnr.Trim
        Next
        ' Every returned row describes one customer and becomes a new entry in mycustomers_all.
        ic.RfcRequest("CIS.MYCUSTOMERSINFO", "S", mycustomers_input, mycustomers_output, False, "")
        For Each myresp As simplestring In mycustomers_output
            ' Each row must have at least 20 tab-separated fields (indexes 0 to 19). A shorter row
            ' throws an IndexOutOfRangeException, and every customer added before it stays in
            ' mycustomers_all.
            Dim myresult() As String = myresp.content.Split(vbTab)
            Dim mynp As mycustomer = CType(mycustomers_all.AddNew, mycustomer)
            mynp.kunnr = myresult(0)
            ' " (*)" is appended to the name, so customers added this way can be told apart in the
            ' lists.
            mynp.name1 = myresult(1) & " (*)"
            mynp.ort01 = myresult(2)
            mynp.land1 = myresult(3)
            ' A date made only of zeros, such as "00000000", trims to "" and leaves the visit date
            ' unset. Only other values are parsed.
            If myresult(4).Trim(CChar("0")).Trim <> "" Then mynp.prevvisit1 = parseDate(myresult(4).Trim)
            If myresult(5).Trim(CChar("0")).Trim <> "" Then mynp.prevvisit2 = parseDate(myresult(5).Trim)
            If myresult(6).Trim(CChar("0")).Trim <> "" Then mynp.prevvisit3 = parseDate(myresult(6).Trim)
            If myresult(7).Trim(CChar("0")).Trim <> "" Then mynp.nextvisit1 = parseDate(myresult(7).Trim)
            mynp.stras = myresult(8).Trim
            ' The region key is built as country, a dot, then region, e.g. "DE" and "09" give
            ' "DE.09". This is the form that mycustomers_region is compared against in
            ' filter_mycustomers.
            mynp.regio = mynp.land1 & "." & myresult(9).Trim
            mynp.land1text = myresult(10).Trim
            mynp.regiotext = myresult(11).Trim
            If mynp.regiotext = "" Then mynp.regiotext = mynp.land1text
            mynp.visitid1 = myresult(12).Trim
            mynp.visitid2 = myresult(13).Trim
            mynp.visitid3 = myresult(14).Trim
            mynp.visitid4 = myresult(15).Trim
            mynp.pstlz = myresult(16).Trim
            mynp.name2 = myresult(17).Trim
            mynp.name3 = myresult(18).Trim
            mynp.klabc = myresult(19).Trim
        Next

        ' rebuild the dropdown selection lists
        build_dropdown_kunnr_all()
        ' The dropdown filter is cleared so that the rebuilt dropdown shows every entry.
        dropdown_kunnr_filter = ""

        'rebuild mycustomers 
        sort_mycustomers()
        ' Sorting comes before the rebuild, so the new customers take their place in the current
        ' order.
        rebuild_mycustomers()


    End Sub
    ''' <summary>
    ''' Restarts the performance view at the first page with the current sort key.
    ''' </summary>
    Public Sub sort_mycustomers_performance()
        filter_myperformance_start()
    End Sub
    '********************************************
    ' filter mycustomers
    '********************************************
    Public Sub filter_mycustomers()
        ' Each call counts from zero, so mycustomers_total_display always reflects the current
        ' filters and not earlier runs.
        mycustomers.Clear()
        mycustomers_total_display = 0
        For Each mycust As mycustomer In mycustomers_all
            Dim refer As Boolean = False
            ' The "i"/"z" cases keep customers with a next visit due by the horizon (past dates
            ' included) or a recent previous visit. "zd30" only counts a previous visit made
            ' today. The "x" cases keep the opposite: no next visit within the horizon and no
            ' previous visit within it. Example for "xm03", with today 1 June: a customer last
            ' visited 10 April is dropped, and one last visited 10 February with no next visit is
            ' kept. Unknown filter values keep every customer.
            Select Case mycustomers_filter
                Case "all"
                    refer = True
                Case "zd30"
                    If Not (mycust.Slot.nextvisit1.IsNull OrElse Today.AddDays(30) < mycust.nextvisit1) OrElse
                        (Not mycust.Slot.prevvisit1.IsNull AndAlso
                        Today = mycust.prevvisit1) Then refer = True
                Case "id30"
                    If Not (mycust.Slot.nextvisit1.IsNull OrElse Today.AddDays(30) < mycust.nextvisit1) OrElse
                        (Not mycust.Slot.prevvisit1.IsNull AndAlso
                        Not Today.AddDays(-30) > mycust.prevvisit1) Then refer = True
                Case "id90"
                    If Not (mycust.Slot.nextvisit1.IsNull OrElse Today.AddDays(90) < mycust.nextvisit1) OrElse
                        (Not mycust.Slot.prevvisit1.IsNull AndAlso
                        Not Today.AddDays(-90) > mycust.prevvisit1) Then refer = True
                Case "im03"
                    If Not (mycust.Slot.nextvisit1.IsNull OrElse Today.AddMonths(3) < mycust.nextvisit1) OrElse
                        (Not mycust.Slot.prevvisit1.IsNull AndAlso
                        Not Today.AddMonths(-3) > mycust.prevvisit1) Then refer = True
                Case "im06"
                    If Not (mycust.Slot.nextvisit1.IsNull OrElse Today.AddMonths(6) < mycust.nextvisit1) OrElse
                        (Not mycust.Slot.prevvisit1.IsNull AndAlso
                        Not Today.AddMonths(-6) > mycust.prevvisit1) Then refer = True
                Case "xm03"
                    If (mycust.Slot.nextvisit1.IsNull OrElse Today.AddMonths(3) < mycust.nextvisit1) AndAlso
                        (mycust.Slot.prevvisit1.IsNull OrElse Today.AddMonths(-3) > mycust.prevvisit1) Then refer = True
                Case "xm06"
                    If (mycust.Slot.nextvisit1.IsNull OrElse Today.AddMonths(6) < mycust.nextvisit1) AndAlso
                        (mycust.Slot.prevvisit1.IsNull OrElse Today.AddMonths(-6) > mycust.prevvisit1) Then refer = True
                Case Else
                    refer = True
            End Select
            If refer Then
                ' A "*" criterion matches everything. Any other value needs an exact string match
                ' against the customer field.
                If (mycustomers_region = "*" OrElse mycustomers_region = mycust.regio) AndAlso
            (mycustomers_pstlz = "*" OrElse mycustomers_pstlz = mycust.pstlz) AndAlso
            (mycustomers_ort01 = "*" OrElse mycustomers_ort01 = mycust.ort01) AndAlso
            (mycustomers_kvgr1 = "*" OrElse mycustomers_kvgr1 = mycust.kvgr1) AndAlso
            (mycustomers_kvgr2 = "*" OrElse mycustomers_kvgr2 = mycust.kvgr2) AndAlso
            (mycustomers_kvgr3 = "*" OrElse mycustomers_kvgr3 = mycust.kvgr3) AndAlso
            (mycustomers_kvgr4 = "*" OrElse mycustomers_kvgr4 = mycust.kvgr4) AndAlso
            (mycustomers_kvgr5 = "*" OrElse mycustomers_kvgr5 = mycust.kvgr5) Then
                    ' Every match is counted, even off the page. For example, with 55 matches and
                    ' a page from 21 to 40, rows 21 to 40 are added and the total becomes 55.
                    mycustomers_total_display += 1
                    If mycustomers_total_display >= mycustomers_display_from And mycustomers_total_display <= mycustomers_display_to Then
                        mycustomers.Add(mycust)
                    End If
                End If
            End If
        Next
        ' adjust display_from_to
        If mycustomers_display_to > mycustomers_total_display Then mycustomers_display_to = mycustomers_total_display
    End Sub
    '******************************************************
    ' mycustomers_page
    ' page through mycustomers
    '******************************************************
    Public Sub mycustomers_page()
        ' table_scrolling uses the total from the previous filter run. The filter call then
        ' recounts with the new bounds.
        table_scrolling(mycustomers_display_from, mycustomers_display_to, mycustomers_max_display, mycustomers_total_display)
        filter_mycustomers()
    End Sub

    Public Sub myperformance_page()
        table_scrolling(myperformance_display_from, myperformance_display_to, myperformance_max_display, myperformance_total_display)
        filter_myperformance()
    End Sub
    Public Sub newinquiries_page()
        table_scrolling(newinquiries_display_from, newinquiries_display_to, newinquiries_max_display, newinquiries_total_display)
        read_newinquiries()
    End Sub

    Public Sub newoffers_page()
        table_scrolling(newoffers_display_from, newoffers_display_to, newoffers_max_display, newoffers_total_display)
        read_newoffers()
    End Sub
    Public Sub neworders_page()
        table_scrolling(neworders_display_from, neworders_display_to, neworders_max_display, neworders_total_display)
        read_neworders()
    End Sub
    ''' <summary>
    ''' The bounds are 1-based and inclusive, and they are changed through ByRef. An action
    ''' parameter not listed here leaves them unchanged.
    ''' </summary>
    Public Sub table_scrolling(ByRef display_from As Integer, ByRef display_to As Integer, max_display As Integer, total_display As Integer)
        Select Case ic.ActionParameter
            Case "P--"
                display_from = 1
                display_to = max_display
            ' This steps one page back and clamps at 1. With max 10, a start of 11 gives 1 to 10,
            ' and a start of 5 also gives 1 to 10.
            Case "P-"
                display_from = display_from - max_display
                If display_from < 1 Then display_from = 1
                display_to = display_from + max_display - 1
            ' This only advances while rows remain, and the end is then capped. With total 25 and
            ' max 10, the page 11 to 20 becomes 21 to 25.
            Case "P+"
                If display_to < total_display Then
                    display_from = display_from + max_display
                    display_to = display_from + max_display - 1
                End If
                If display_to > total_display Then display_to = total_display
            ' The last page is counted back from the total, so with total 25 and max 10 it is 16
            ' to 25. With total 0 it becomes 1 to 0, which shows no rows.
            Case "P++"
                display_to = total_display
                display_from = total_display - max_display + 1
                If display_from < 1 Then display_from = 1
            Case "P--++"
                display_from = 1
                display_to = total_display
            ' This keeps the current start, at least 1, and sets the page to max_display rows,
            ' capped at the total. For example, it reapplies a changed page size.
            Case "PX"
                If display_from < 1 Then display_from = 1
                If display_to > total_display Then display_to = total_display
                display_to = display_from + max_display - 1
                If display_to > total_display Then display_to = total_display
        End Select
    End Sub

    Public Sub filter_googlemap()
    End Sub
    ''' <summary>
    ''' The selected numbers come from mycustomers_googlemap. When that is empty, they come from
    ''' Me.kunnr. Both are "|"-separated.
    ''' </summary>
    Public Sub build_googlemapselectioninput()
        mycustomers_googlemapselectioninput = ""
        Dim kunnr As String() = mycustomers_googlemap.Split(CChar("|"))
        If mycustomers_googlemap = "" Then
            kunnr = Me.kunnr.Split(CChar("|"))
        End If
        Dim stringbuilder As New System.Text.StringBuilder
        For Each mycust As mycustomer In mycustomers_all
            If stringbuilder.Length > 0 Then stringbuilder.Append("|")
            Dim selected As String = "N"
            For Each kunnr1 As String In kunnr
                If mycust.kunnr = kunnr1 Then selected = "X"
            Next
            ' Each entry has the form "number;short number name, postcode city, street;flag". The
            ' short number drops leading zeros, e.g. "0000012345" becomes "12345". The flag is "X"
            ' when the customer is selected, otherwise "N". Entries are joined by "|" in the order
            ' of mycustomers_all.
            stringbuilder.Append(mycust.kunnr & ";" & mycust.kunnr.TrimStart(CChar("0")) & " " & mycust.name1.Trim & ", " & mycust.pstlz & " " & mycust.ort01 & ", " & mycust.stras & ";" & selected)
        Next
        mycustomers_googlemapselectioninput = stringbuilder.ToString
    End Sub
    ''' <summary>
    ''' The page is reset before sorting, so any new sort order starts at its first row.
    ''' </summary>
    Public Sub filter_myperformance_start()
        myperformance_display_from = 1
        myperformance_display_to = myperformance_max_display
        myperformance_display_step = myperformance_max_display
        adjust_mycustomers_performance()
        mycustomers_performance_all.Sort(mycustomers_performance_sort)
        filter_myperformance()
    End Sub

    ''' <summary>
    ''' This is the same paging scheme as filter_mycustomers, but the region is the only criterion
    ''' here.
    ''' </summary>
    Public Sub filter_myperformance()
        'display the portion of the selected data
        mycustomers_performance.Clear()
        myperformance_total_display = 0
        Dim kunnr_index As Integer = 0
        For Each mycust As mycustomer In mycustomers_performance_all
            If (myperformance_region = "*" OrElse myperformance_region = mycust.regio) Then
                myperformance_total_display += 1
                ' This notes the position of the row whose customer number equals its
                ' average_character value. If several rows match, the last one wins. The row is
                ' still counted and shown on the page.
                If mycust.kunnr = mycust.average_character Then
                    kunnr_index = myperformance_total_display
                End If
                If myperformance_total_display >= myperformance_display_from And myperformance_total_display <= myperformance_display_to Then
                    mycustomers_performance.Add(mycust)
                End If
            End If
        Next
        ' adjust display_from_to
        If myperformance_display_to > myperformance_total_display Then myperformance_display_to = myperformance_total_display
        'CISHEAD3 page through the customers without average character
        myperformance_display_from_cust = myperformance_display_from
        myperformance_display_to_cust = myperformance_display_to
        myperformance_total_display_cust = myperformance_total_display
        ' The _cust counters describe the same page with that row left out. Example: total 50,
        ' page 21 to 40, row at position 5 gives 20 to 39 of 49. At position 30 only the end
        ' drops, giving 21 to 39, and the same at position 40. After position 40 the page bounds
        ' stay as they are.
        If kunnr_index > 0 Then
            myperformance_total_display_cust -= 1
            If kunnr_index < myperformance_display_from Then
                myperformance_display_from_cust -= 1
                myperformance_display_to_cust -= 1
            Else
                If kunnr_index <= myperformance_display_to Then
                    myperformance_display_to_cust -= 1
                End If
            End If
        End If

    End Sub
    Public Sub build_performance()
        myperformance_select_clist()
    End Sub
    ''' <summary>
    ''' Chooses which customers go into mycustomers_performance_all, loads their performance data,
    ''' and then resets the view.
    ''' </summary>
    Public Sub myperformance_select_clist()
        ' parameter myperformance_clist is the cliststable filter for performance selection 
        If myperformance_clist = "*" Then
            mycustomers_performance_all.Clear()
            For Each mycust As mycustomer In mycustomers_all_start
                mycustomers_performance_all.Add(mycust)
            Next
        Else
            Dim read_from_directory As Boolean = False
            ' read_from_directory is checked after the call, so read_clist decides which branch
            ' runs.
            Dim mylist As List(Of String) = myclistadmin.read_clist(myperformance_clist, read_from_directory)
            ' Only customers already in mycustomers_all_start that are named in the list are taken
            ' over, and list entries without a match are ignored. Otherwise the list and the
            ' target collection are passed on to new_client_list_to_folder.
            If read_from_directory Then
                mycustomers_performance_all.Clear()
                For Each mycust As mycustomer In mycustomers_all_start
                    If mylist.Contains(mycust.kunnr) Then
                        mycustomers_performance_all.Add(mycust)
                    End If
                Next
            Else
                new_client_list_to_folder(mylist, mycustomers_performance_all)
            End If
        End If
        ' The data is read only after the customer set is fixed, so it covers exactly that set.
        read_performance_all_data()

        ' rebuild mycustomers_performance from mycustomers_all and other filters
        adjust_mycustomers_performance()
        rebuild_mycustomers_performance()
    End Sub
    ''' <summary>
    ''' Puts paging, product type, region and sort back to their start values, then rebuilds the
    ''' page through filter_myperformance_start.
    ''' </summary>
    Public Sub rebuild_mycustomers_performance()
        ' to set all selection parameter to start value
        ' this avoids exceptions through side effects
        myperformance_display_from = 1
        myperformance_display_to = myperformance_max_display
        myperformance_display_step = myperformance_max_display
        myperformance_producttype = "*" 'start with "*"
        myperformance_region = "*"
        mycustomers_performance_sort = "revenue_12-"
        sort_mycustomers_performance()
    End Sub
    Sub build_customeraddress()
        ' build the address as html code suitable as tooltip help
        ' first header version with general information
        customer_address_head = ""
        customer_address_head &= sapkna1.stras & "<br>"
        customer_address_head &= sapkna1.pstlz & ", " & sapkna1.ort01 & "<br>"
        ' Any failure in the country lookup is swallowed, and the country line is then simply left
        ' out of the text.
        Try
            customer_address_head &= CType(sapkna1.Slot.land1.Link, t005).landx & "<br>"
        Catch ex As Exception
        End Try
        customer_address_head &= ic.MessageText("TEXTSTRING_TELEFON") & " " & sapkna1.telf1_out & "<br>"
        customer_address_head &= "Fax " & sapkna1.telfx_out & "<br>"
        ' The short form puts street, postcode, city and country on one comma-separated line.
        customer_address_small = ""
        customer_address_small &= sapkna1.stras & ", "
        customer_address_small &= sapkna1.pstlz & " " & sapkna1.ort01 & ", "
        Try
            customer_address_small &= CType(sapkna1.Slot.land1.Link, t005).landx & "<br>"
        Catch ex As Exception
        End Try

    End Sub
    Sub build_customer_partners()
        Dim select_string As String = ""
        ' A null kunnr becomes '' and single quotes are doubled. The dictionary values below are
        ' inserted as they are.
        select_string &= "KUNNR = '" & If(kunnr, "").Replace("'", "''") & "'"
        select_string &= " AND VKORG = '" & dictionary.GetItem("VKORG") & "'"
        ' VTWEG and SPART are filled from the VTWKU and SPAKU items, the same items
        ' add_new_client_list sends.
        select_string &= " AND VTWEG = '" & dictionary.GetItem("VTWKU") & "'"
        select_string &= " AND SPART = '" & dictionary.GetItem("SPAKU") & "'"
        customer_partners.RfcDatabaseSelect(select_string, 0, False, "")
    End Sub
    Sub build_pdfdocuments()
        pdfdocuments.Clear()
        pdfdocuments_all.Clear()
        ' Each user has a folder under the session root path, which is created on first use so
        ' that GetFiles does not fail.
        Dim pdfexport_path As String = ic.Session.RootPath & "\files\" & ic.Session.User & "\pdfexport"
        If Not My.Computer.FileSystem.DirectoryExists(pdfexport_path) Then
            My.Computer.FileSystem.CreateDirectory(pdfexport_path)
        End If
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(pdfexport_path, FileIO.SearchOption.SearchTopLevelOnly, "*.pdf")
            Dim filecontent As FileInfo = My.Computer.FileSystem.GetFileInfo(foundFile)
            ' to extract the button code we pick it from the file name
            ' so we can use the file content for the document title saved
            Dim pdfname As String() = filecontent.Name.Split(CChar("_"))
            ' The button code comes from the file name. A name without "_" has no code, and the
            ' file is skipped.
            If pdfname.Length < 2 Then Continue For
            Dim newpdfdoc As pdfdocument = CType(pdfdocuments.AddNew, pdfdocument)
            ' Only the text before the first "_" is kept as the name. For example,
            ' "Offer_123_draft.pdf" gives "Offer", and its third part "draft.pdf" marks it as a
            ' draft.
            newpdfdoc.name = pdfname(0)
            newpdfdoc.created = filecontent.CreationTime
            newpdfdoc.created_text = DateOutput(filecontent.CreationTime) & " " & filecontent.CreationTime.ToShortTimeString
            newpdfdoc.filename = filecontent.Name
            newpdfdoc.selected = False
            If pdfname.Length >= 3 Then
                If pdfname(2).Contains("draft") Then
                    newpdfdoc.created_text = ic.MessageText("PDF_BEING_CREATED")
                    newpdfdoc.draft = True
                    ' A draft older than 30 minutes by creation time is labelled as failed. It
                    ' stays marked as a draft.
                    If TotalMinutesElapsed(newpdfdoc.created) > 30 Then newpdfdoc.created_text = ic.MessageText("PDF_CREATION_FAILED")
                End If
            End If
            ' Each document goes into pdfdocuments through AddNew and into pdfdocuments_all.
            ' pdf_searchlist later rebuilds pdfdocuments from pdfdocuments_all.
            pdfdocuments_all.Add(newpdfdoc)
        Next
        pdfdocuments.Sort("created-")
    End Sub
    Public Sub pdf_searchlist()
        pdfdocuments.Clear()
        For Each pdf As pdfdocument In pdfdocuments_all
            Dim isok As Boolean = True
            ' The match is a case-insensitive substring test on the name. An empty search title
            ' matches every document.
            If Not pdf.name.ToLower.Contains(pdfsearchtitle.ToLower) Then isok = False
            If isok Then
                pdfdocuments.Add(pdf)
            End If
        Next
        sort_pdfdocuments()
    End Sub
    ''' <summary>
    ''' Returns whole elapsed minutes from the day, hour and minute parts, with seconds dropped. For
    ''' example, 1 day 2 h 5 min 40 s gives 1440 + 120 + 5 = 1565. A date in the future gives a
    ''' negative value.
    ''' </summary>
    Public Function TotalMinutesElapsed(dtYourDate As DateTime) As Long

        Dim lngTotalMinutes As Long = 0

        Dim dtCurrentDate As DateTime = DateTime.Now
        Dim dtDateDiff As TimeSpan = dtCurrentDate.Subtract(dtYourDate)

        ' Include days
        lngTotalMinutes = lngTotalMinutes + (dtDateDiff.Days * 24 * 60)

        ' Include hours
        lngTotalMinutes = lngTotalMinutes + (dtDateDiff.Hours * 60)

        ' Include minutes
        lngTotalMinutes = lngTotalMinutes + dtDateDiff.Minutes

        ' Return results
        Return lngTotalMinutes

    End Function
    ''' <summary>
    ''' The result begins with " AND" so that it can be appended to an existing condition. For
    ''' example, MATNR with "A,B,-C" gives " AND ( MATNR = 'A' OR MATNR = 'B' ) AND NOT ( MATNR =
    ''' 'C' )". An empty list or "*" gives "".
    ''' </summary>
    Public Function build_sql_condition_from_valuelist(ByVal fname As String, ByVal vlist As String) As String
        vlist = vlist.Trim
        If vlist = "" Or vlist = "*" Then Return ""
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Die folgende Funktion baut aus Feldname und Einschränkungsliste
        ' eine SQL condition - tatsächlich ist das eine generelle Funktion,
        ' die nur für die spätere sqlf condition geeignet ist.
        ' sie löst das komma-separierte mit „-“ als Ausschluss arbeitende 
        ' Schema auf
        ' die condition wird zurückgegeben
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' das Kommaseparierte vlist aufsplitten
        Dim values_vlist As String() = vlist.Split(CChar(","))
        ' die einzelnen Strings auf + und - hin abklopfen und 
        ' die List_in und List_excl befüllen
        Dim List_in As New List(Of String)
        Dim List_excl As New List(Of String)
        ' Parts are not trimmed, so "A, B" compares against " B", including the space.
        For Each part As String In values_vlist
            If part.StartsWith("-") Then
                ' A lone "-" adds an empty value to the exclusions.
                List_excl.Add(part.Substring(1))
            Else
                List_in.Add(part)
            End If
        Next
        Dim sqlf_condition As String = ""
        If List_in.Count > 0 Then
            sqlf_condition &= " AND ( "
            Dim first1 As Boolean = True
            For Each vin As String In List_in
                If Not first1 Then sqlf_condition &= " OR "
                first1 = False
                ' Single quotes in values are doubled. fname is inserted as it is.
                sqlf_condition &= fname & " = '" & vin.Replace("'", "''") & "'"
            Next
            sqlf_condition &= " )"
        End If
        If List_excl.Count > 0 Then
            sqlf_condition &= " AND NOT ( "
            ' Ausschluss-Listenteil
            Dim first1 As Boolean = True
            For Each vex As String In List_excl
                If Not first1 Then sqlf_condition &= " OR "
                first1 = False
                sqlf_condition &= fname & " = '" & vex.Replace("'", "''") & "'"
            Next
            sqlf_condition &= " )"
        End If
        Return sqlf_condition
    End Function
End Class
