' Builds data for several screens: a server info block, a customer performance comparison, the
' sales area list, report and customer selection, and calendar edits. The performance comparison
' fills its raw figures through three RFC requests that run together.
' adjust_mycustomers_performance must run after read_performance_all_data, because it relies on
' the average row that the read adds. Calendar events arrive as one action parameter whose fields
' are separated by "|". Changed, new and deleted visits are collected in myvisitscalendar_upd, and
' each event ends with merge_myvisitscalendar.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text
Imports NormeLor
Imports Newtonsoft.Json

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Builds one HTML div of lines separated by "&lt;br&gt;": the OS name without its "Microsoft "
    ''' prefix plus the current culture, the .NET framework folders, the RFC connection, the GUI
    ''' connection string and the root path.
    ''' </summary>
    Sub build_serverinfo()
        Dim sb As New System.Text.StringBuilder
        sb.Append("<div>")
        Dim sosname As String = My.Computer.Info.OSFullName.Replace("Microsoft ", "")
        sosname += " "
        sosname += System.Globalization.CultureInfo.CurrentCulture.ToString
        sb.Append(sosname)
        Dim sdotnet As String = ".NET"
        ' Every folder under the Framework directory whose name starts with "v" adds the three
        ' characters after the "v". For example, "v4.0.30319" adds "4.0", so folders v2.0.50727
        ' and v4.0.30319 give ".NET 2.0 4.0".
        Dim dirinfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo("C:\Windows\Microsoft.NET\Framework")
        For Each mdirinfo As System.IO.DirectoryInfo In dirinfo.GetDirectories
            If mdirinfo.Name.StartsWith("v") = True Then
                sdotnet += " "
                sdotnet = sdotnet & mdirinfo.Name.Substring(1, 3)
            End If
        Next
        sb.Append("<br>")
        sb.Append(sdotnet)
        Dim srfc As String = "RFC: " & ic.Session.SAPRfcConnect
        sb.Append("<br>")
        sb.Append(srfc)
        Dim ssapgui As String = "SAP GUI: "
        ssapgui += sapconnect
        sb.Append("<br>")
        sb.Append(ssapgui)

        Dim spath As String = "Path: " & ic.Session.RootPath
        sb.Append("<br>")
        sb.Append(spath)

        sb.Append("</div>")
        serverinfo = sb.ToString
    End Sub
    ''' <summary>
    ''' Resets each customer's figures, then builds three input tables. Each table has its own
    ''' header rows followed by one row per customer. The three requests run together, and their
    ''' tab-separated result rows are written back onto the customers.
    ''' </summary>
    Sub read_performance_all_data()
        Me.Xmas_performance = True
        For Each mycustomer As mycustomer In mycustomers_performance_all
            mycustomer.contacts_count = 0
            mycustomer.revenue_performance = 0
            mycustomer.complaints_count = 0
            mycustomer.revenue_12 = 0
            mycustomer.revenue_24 = 0
            mycustomer.revenue_36 = 0
            mycustomer.prodrev.Clear()
        Next

        Dim sb As New System.Text.StringBuilder
        Dim cnt As Integer = 0

        ' The tables are cleared so that a repeated call does not append to the rows of the last
        ' run.
        performance_sales_input.Clear()
        performance_sales_output.Clear()
        performance_visits_input.Clear()
        performance_visits_output.Clear()
        performance_complaints_input.Clear()
        performance_complaints_output.Clear()

        Dim simplestring As simplestring

        ' The sales input starts with four header rows: the VKORG, VTWEG and SPART lists from the
        ' user's configuration when set, else the single dictionary value, then VISS001 and
        ' snnn_prodh joined by a comma.
        simplestring = performance_sales_input.AddNew
        If myuser.mycisconfig.salesvkorglist <> "" Then
            simplestring.content = myuser.mycisconfig.salesvkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If

        simplestring = performance_sales_input.AddNew
        If myuser.mycisconfig.salesvtweglist <> "" Then
            simplestring.content = myuser.mycisconfig.salesvtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If

        simplestring = performance_sales_input.AddNew
        If myuser.mycisconfig.salesspartlist <> "" Then
            simplestring.content = myuser.mycisconfig.salesspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If

        simplestring = performance_sales_input.AddNew
        simplestring.content = dictionary.GetItem("VISS001")
        simplestring.content += "," + myuser.mycisconfig.snnn_prodh

        ' The visits input takes VKORG, VTWEG and SPART only from the dictionary, never from the
        ' user's lists, and then adds the three CRM values, giving six header rows.
        simplestring = performance_visits_input.AddNew
        simplestring.content = dictionary.GetItem("VKORG")

        simplestring = performance_visits_input.AddNew
        simplestring.content = dictionary.GetItem("VTWEG")

        simplestring = performance_visits_input.AddNew
        simplestring.content = dictionary.GetItem("SPART")

        Dim crm_ag As String = dictionary.GetItem("CRM_AG")
        Dim crm_ap As String = dictionary.GetItem("CRM_AP")
        Dim crm_zm As String = dictionary.GetItem("CRM_ZM")

        simplestring = performance_visits_input.AddNew
        simplestring.content = crm_ag

        simplestring = performance_visits_input.AddNew
        simplestring.content = crm_ap

        simplestring = performance_visits_input.AddNew
        simplestring.content = crm_zm

        ' The complaints input has four header rows: the three dictionary values and
        ' CONFIG_DEFAULT_QMART.
        simplestring = performance_complaints_input.AddNew
        simplestring.content = dictionary.GetItem("VKORG")

        simplestring = performance_complaints_input.AddNew
        simplestring.content = dictionary.GetItem("VTWEG")

        simplestring = performance_complaints_input.AddNew
        simplestring.content = dictionary.GetItem("SPART")

        simplestring = performance_complaints_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_QMART")

        Dim kunnr As String

        ' The customer rows come after the header rows in all three inputs, each number run
        ' through PadZero to length 10.
        For Each mycustomer As mycustomer In mycustomers_performance_all
            kunnr = mycustomer.kunnr
            kunnr = PadZero(kunnr, 10)

            simplestring = performance_sales_input.AddNew
            simplestring.content = kunnr

            simplestring = performance_visits_input.AddNew
            simplestring.content = kunnr

            simplestring = performance_complaints_input.AddNew
            simplestring.content = kunnr
        Next
        ' MyPerformanceSales can swap the sales class: when it returns True, the class name it
        ' sets is used with the prefix "CISADDON.".
        Dim myperformance_className As String = "CIS.PERFORMANCE_SALES"
        Dim myclassName As String = ""
        If MyPerformanceSales(myclassName) Then
            myperformance_className = "CISADDON." & myclassName
        End If

        ' The three requests are queued and run by RfcExecuteDeferredCalls, so their output tables
        ' are read only after that call.
        ic.RfcRequest(myperformance_className, "S", performance_sales_input, performance_sales_output, True, "performance_sales")
        ic.RfcRequest("CIS.PERFORMANCE_VISITS", "S", performance_visits_input, performance_visits_output, True, "performance_visits")
        ic.RfcRequest("CIS.PERFORMANCE_COMPLAINTS", "S", performance_complaints_input, performance_complaints_output, True, "performance_complaints")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' Maps each customer number, as stored in the list, to its position. A result row's first
        ' column must match that form exactly, or the lookup throws. A duplicate number in the
        ' list makes Add throw.
        Dim myindex_dictionary As New System.Collections.Generic.Dictionary(Of String, Integer)
        Dim kunnri As Integer = 0
        For Each mycustomer As mycustomer In mycustomers_performance_all
            myindex_dictionary.Add(mycustomer.kunnr, kunnri)
            kunnri += 1
        Next

        ' Each sales row holds the customer, the product type and the three period revenues. Each
        ' row adds one rounded prodrev entry, and the customer totals sum the rounded values. For
        ' example, rows of 100.4 and 200.6 give 100 and 201, so the total is 301.
        For Each resultline As simplestring In performance_sales_output
            Dim pos() As String = resultline.content.Split(vbTab)

            kunnri = myindex_dictionary(pos(0))
            Dim mycustomer As mycustomer = mycustomers_performance_all.Item(kunnri)
            ''  assign revenue for this category
            Dim prodtype As String = pos(1).Trim
            Dim revenue_12 As Decimal = decparse(pos(2).Trim)
            Dim revenue_24 As Decimal = decparse(pos(3).Trim)
            Dim revenue_36 As Decimal = decparse(pos(4).Trim)

            Dim prodrev As prodrevenue = mycustomer.prodrev.AddNew
            prodrev.prodtype = prodtype
            prodrev.revenue_12 = Math.Round(revenue_12)
            prodrev.revenue_24 = Math.Round(revenue_24)
            prodrev.revenue_36 = Math.Round(revenue_36)

            mycustomer.revenue_12 += Math.Round(revenue_12)
            mycustomer.revenue_24 += Math.Round(revenue_24)
            mycustomer.revenue_36 += Math.Round(revenue_36)

        Next

        ' The average row is added only when there are at least two customers, and after the index
        ' dictionary is built, so no result row maps to it. Its kunnr is average_character, which
        ' the later loops use to skip it; add_average_mycustomers_performance fills its values.
        If mycustomers_performance_all.Count > 1 Then
            mycustomers_performance_average = mycustomers_performance_all.AddNew
            mycustomers_performance_average.kunnr = mycustomers_performance_average.average_character
            mycustomers_performance_average.name1 = ic.MessageText("TEXTSTRING_AVERAGE", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If

        ' Visit and complaint rows hold the customer and a count; CInt throws on a count that is
        ' not numeric.
        For Each resultline As simplestring In performance_visits_output
            Dim pos() As String = resultline.content.Split(vbTab)
            kunnri = myindex_dictionary(pos(0))
            Dim mycustomer As mycustomer = mycustomers_performance_all.Item(kunnri)
            mycustomer.contacts_count = CInt(pos(1))
        Next

        For Each resultline As simplestring In performance_complaints_output
            Dim pos() As String = resultline.content.Split(vbTab)
            kunnri = myindex_dictionary(pos(0))
            Dim mycustomer As mycustomer = mycustomers_performance_all.Item(kunnri)
            mycustomer.complaints_count = CInt(pos(1))
        Next

    End Sub
    ''' <summary>
    ''' Revenue is recomputed for the chosen product type first, so that the average and the ABC
    ''' classes both use the filtered figures.
    ''' </summary>
    Sub adjust_mycustomers_performance()
        Me.calculate_revenue_mycustomers_performance()
        Me.add_average_mycustomers_performance()
        Me.build_performance_abc_class()
    End Sub
    ''' <summary>
    ''' Rebuilds each customer's three totals from its prodrev entries. "*" takes every product
    ''' type, and any other value takes one type only: entries A=100 and B=50 give 50 when the type
    ''' is "B".
    ''' </summary>
    Sub calculate_revenue_mycustomers_performance()
        For Each mycustomer As mycustomer In mycustomers_performance_all
            mycustomer.revenue_12 = 0
            mycustomer.revenue_24 = 0
            mycustomer.revenue_36 = 0
            For Each prodrev As prodrevenue In mycustomer.prodrev
                If myperformance_producttype = "*" OrElse myperformance_producttype = prodrev.prodtype Then
                    mycustomer.revenue_12 += prodrev.revenue_12
                    mycustomer.revenue_24 += prodrev.revenue_24
                    mycustomer.revenue_36 += prodrev.revenue_36
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' cnt counts the real customers, excluding the average row. The average row's totals and
    ''' product entries are summed over those customers and then divided by cnt.
    ''' </summary>
    Sub add_average_mycustomers_performance()
        Dim cnt As Integer = 0
        For Each mycustomer As mycustomer In mycustomers_performance_all
            If mycustomer.kunnr <> mycustomer.average_character Then cnt += 1
        Next
        If cnt > 0 Then
            With mycustomers_performance_average
                .revenue_12 = 0
                .revenue_24 = 0
                .revenue_36 = 0
                .complaints_count = 0
                .contacts_count = 0
                .prodrev.Clear()

                For Each mycustomer As mycustomer In mycustomers_performance_all
                    If mycustomer.kunnr <> mycustomer.average_character Then
                        .revenue_12 += mycustomer.revenue_12
                        .revenue_24 += mycustomer.revenue_24
                        .revenue_36 += mycustomer.revenue_36

                        .complaints_count += mycustomer.complaints_count
                        .contacts_count += mycustomer.contacts_count

                        ' Product entries are merged by prodtype. The first customer with a type
                        ' supplies a copy, and later customers add to it.
                        For Each mycprodrev As prodrevenue In mycustomer.prodrev
                            Dim prodrevfound As Boolean = False
                            For Each maverageprodrev As prodrevenue In .prodrev
                                If maverageprodrev.prodtype = mycprodrev.prodtype Then
                                    prodrevfound = True
                                    maverageprodrev.revenue_12 += mycprodrev.revenue_12
                                    maverageprodrev.revenue_24 += mycprodrev.revenue_24
                                    maverageprodrev.revenue_36 += mycprodrev.revenue_36
                                    Exit For
                                End If
                            Next
                            If prodrevfound = False Then
                                Dim newprodrev As prodrevenue = .prodrev.AddNew
                                newprodrev.ic.Copy(mycprodrev)
                            End If
                        Next

                    End If
                Next

                ' The division is by all real customers, not only those that have the type.
                ' Math.Round rounds halves to even: totals of 100 and 201 over two customers give
                ' 150.5, which becomes 150. A type worth 300 at one of three customers gives 100.
                .revenue_12 = Math.Round(.revenue_12 / cnt, 0)
                .revenue_24 = Math.Round(.revenue_24 / cnt, 0)
                .revenue_36 = Math.Round(.revenue_36 / cnt, 0)
                .complaints_count = Math.Round(.complaints_count / cnt, 0)
                .contacts_count = Math.Round(.contacts_count / cnt, 0)

                For Each myaverageprodrev As prodrevenue In .prodrev
                    myaverageprodrev.revenue_12 = Math.Round(myaverageprodrev.revenue_12 / cnt, 0)
                    myaverageprodrev.revenue_24 = Math.Round(myaverageprodrev.revenue_24 / cnt, 0)
                    myaverageprodrev.revenue_36 = Math.Round(myaverageprodrev.revenue_36 / cnt, 0)
                Next

            End With
        End If

    End Sub
    ''' <summary>
    ''' revenue_performance is the sum of the three period revenues. revenuesum leaves out the
    ''' average row, so the shares are computed over real customers only.
    ''' </summary>
    Sub build_performance_abc_class()
        Dim revenuesum As Double = 0
        For Each mycustomer As mycustomer In mycustomers_performance_all
            mycustomer.revenue_performance = CDbl(mycustomer.revenue_12 + mycustomer.revenue_24 + mycustomer.revenue_36)
            If mycustomer.kunnr <> mycustomer.average_character Then revenuesum += mycustomer.revenue_performance
        Next

        ' The ABC pass below walks the list in the order this sort leaves it.
        mycustomers_performance_all.Sort("revenue_performance-")

        Dim revenuesum_slowly As Double = 0
        Dim abc As String = "A"

        ' The class is assigned before the cumulative share moves the threshold, so the customer
        ' that crosses a limit keeps the class it entered with. For revenues 50, 20, 15, 10 and 5,
        ' the shares are 0.5, 0.7, 0.85, 0.95 and 1.0, giving A, A, B, B, C. With a total of zero
        ' the share stays 0, so every customer gets A. The average row is skipped and keeps its
        ' earlier class.
        For Each mycustomer As mycustomer In mycustomers_performance_all
            If mycustomer.kunnr = mycustomer.average_character Then Continue For
            revenuesum_slowly += mycustomer.revenue_performance
            Dim percentage As Double = 0
            If revenuesum <> 0 Then
                percentage = revenuesum_slowly / revenuesum
            End If
            Select Case abc
                Case "A"
                    mycustomer.abc_class_html = "A"
                Case "B"
                    mycustomer.abc_class_html = "B"
                Case "C"
                    mycustomer.abc_class_html = "C"
            End Select
            If percentage > 0.9 Then
                abc = "C"
            ElseIf percentage > 0.6 Then
                abc = "B"
            End If

        Next

    End Sub
    ''' <summary>
    ''' Sends three selection rows (the user's lists when set, else the dictionary values) and turns
    ''' each tab-separated result row into a sales area: three keys, then three texts. The area that
    ''' matches the dictionary's current values is highlighted in all six cells before
    ''' sort_salesareas runs.
    ''' </summary>
    Sub build_salesareas()
        salesareas.Clear()

        rfc_input.Clear()
        rfc_output.Clear()
        If myuser.mycisconfig.uservkorglist <> "" Then
            CType(rfc_input.AddNew, simplestring).content = myuser.mycisconfig.uservkorglist
        Else
            CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("VKORG")
        End If
        If myuser.mycisconfig.uservtweglist <> "" Then
            CType(rfc_input.AddNew, simplestring).content = myuser.mycisconfig.uservtweglist
        Else
            CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("VTWEG")
        End If
        If myuser.mycisconfig.userspartlist <> "" Then
            CType(rfc_input.AddNew, simplestring).content = myuser.mycisconfig.userspartlist
        Else
            CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("SPART")
        End If

        ' Unlike the performance requests, this one is not followed by RfcExecuteDeferredCalls;
        ' its output is read on the next lines.
        ic.RfcRequest("CIS.SALES_AREAS", "S", rfc_input, rfc_output, False, "")

        Dim vkorg As String = dictionary.GetItem("VKORG")
        Dim vtweg As String = dictionary.GetItem("VTWEG")
        Dim spart As String = dictionary.GetItem("SPART")

        For Each simplestring As simplestring In rfc_output
            Dim keys() As String = simplestring.content.Split(vbTab)
            Dim salesarea As salesarea = salesareas.AddNew
            salesarea.vkorg = keys(0).Trim()
            salesarea.vtweg = keys(1).Trim()
            salesarea.spart = keys(2).Trim()
            salesarea.vkorgtext = keys(3).Trim()
            salesarea.vtwegtext = keys(4).Trim()
            salesarea.sparttext = keys(5).Trim()
            If salesarea.vkorg = vkorg AndAlso salesarea.vtweg = vtweg AndAlso salesarea.spart = spart Then
                salesarea.Slot.vkorg.BackgroundColor = RGB(150, 250, 150)
                salesarea.Slot.vtweg.BackgroundColor = RGB(150, 250, 150)
                salesarea.Slot.spart.BackgroundColor = RGB(150, 250, 150)
                salesarea.Slot.vkorgtext.BackgroundColor = RGB(150, 250, 150)
                salesarea.Slot.vtwegtext.BackgroundColor = RGB(150, 250, 150)
                salesarea.Slot.sparttext.BackgroundColor = RGB(150, 250, 150)
            End If
        Next
        sort_salesareas()
    End Sub
    Sub build_active_salesarea()
        Dim vkorg As String = dictionary.GetItem("VKORG")
        Dim vtweg As String = dictionary.GetItem("VTWEG")
        Dim spart As String = dictionary.GetItem("SPART")

        ' The three current dictionary values, for example "1000 / 10 / 00".
        active_salesarea = vkorg + " / " + vtweg + " / " + spart
    End Sub
    ''' <summary>
    ''' kunnr is read back from the dictionary after the insert, not taken from the parameter
    ''' directly.
    ''' </summary>
    Sub calendar_select_customer()
        dictionary.Insert("KUNNR", ic.ActionParameter)
        kunnr = dictionary.GetItem("KUNNR")
    End Sub
    ''' <summary>
    ''' With no customer selected nothing is read; otherwise the customer's master data is read and
    ''' then its contacts.
    ''' </summary>
    Sub calendar_check_kunnr()
        If kunnr = "" Then
        Else
            sapkna1.read_sapdata_immediate(kunnr)
            Me.read_contacts()
        End If
    End Sub
    Sub reports_check_kunnr()
        ' The report list comes from the add-on's definitions and is read once.
        If reports.Count = 0 Then
            Dim k As Integer = 0
            Dim id As String = ""
            Dim text As String = ""
            ' Asks for definitions at k = 0, 1, 2 and so on, until the call returns False. Each
            ' report takes the id and text as they stand after the call.
            While AddonGetReportDefinition(k, id, text)
                Dim r As report = reports.AddNew()
                r.id = id
                r.text = text
                k += 1
            End While
        End If
        ' Nothing more to do while the customer is the one seen on the last entry.
        If kunnr = kunnr_reports Then Return
        ' Recorded before the reads, so the next entry with the same customer returns early.
        kunnr_reports = kunnr
        ' With no customer selected, reports run over regions. The first customer selected
        ' presets "current customer" once; after that the user's choice stays.
        If kunnr = "" Then
            report_current_customer = False
        Else
            sapkna1.read_sapdata_immediate(kunnr)
            If Not report_current_customer_default_set Then
                report_current_customer = True
                report_current_customer_default_set = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The parameter is compared with land1 and pstlz joined by a space, for example "DE 12345".
    ''' The first match selects its customer; with no match, kunnr stays as it was.
    ''' </summary>
    Sub calendar_select_pstlz()

        Dim actionparameter As String = ic.ActionParameter
        For Each mycustomer As mycustomer In mycustomers_all
            Dim sort As String = mycustomer.land1 & " " & mycustomer.pstlz
            If sort = actionparameter Then
                kunnr = mycustomer.kunnr
                Exit For
            End If
        Next
    End Sub
    Sub calendar_event_change()
        'provide parameter structure DOCID|VDATE|VDATE2|KUNNR|CONTACTS (<DOCNO>=<KUNRNR>;<DOCNO>=<KUNNR>;...) 
        Dim pos() As String = ic.ActionParameter.Split("|")

        Dim docid As String = pos(0)
        ' An id starting with "#" is a temporary id from calendar_event_new and is used unpadded;
        ' stored ids are padded to 10 to match visitid.
        If docid.Substring(0, 1) = "#" Then
        Else
            docid = PadZero(docid, 10)
        End If

        For Each visit As customervisit In myvisitscalendar
            If visit.visitid = docid Then
                Dim visit_upd As customervisit = Nothing
                ' When the visit already has a pending change, that entry is updated; otherwise
                ' the loaded object itself goes into the pending list.
                For Each document_upd As customervisit In myvisitscalendar_upd
                    If document_upd.visitid = docid Then
                        visit_upd = document_upd
                        Exit For
                    End If
                Next
                If IsNothing(visit_upd) Then
                    visit_upd = visit
                    myvisitscalendar_upd.Add(visit)
                End If

                Dim ndatetime As New Date

                ' Both values are parsed with the invariant culture. Only the time of the second
                ' one is used: vdate2 is set to the start date, so the visit stays on one day.
                ndatetime = Date.Parse(pos(1), Globalization.CultureInfo.InvariantCulture)
                Dim ndatetime2 As New Date
                ndatetime2 = Date.Parse(pos(2), Globalization.CultureInfo.InvariantCulture)

                'change the data of visit corresponding to the actual document in myvisitscalender_upd
                visit_upd.vdate = ndatetime.Date
                visit_upd.vdateymd = visit_upd.vdate.ToString("yyyy-MM-dd")
                visit_upd.vtime = ndatetime.ToString("HH:mm")
                visit_upd.vdate2 = ndatetime.Date
                visit_upd.vtime2 = ndatetime2.ToString("HH:mm")

                'calendar component should be avoided in javascript itself
                If visit.vtime < "06:00" Then visit.vtime = "06:00"
                If visit.vtime > "22:00" Then visit.vtime = "22:00"

                If visit.vtime2 < "07:00" Then visit.vtime2 = "07:00"
                If visit.vtime2 > "23:00" Then visit.vtime2 = "23:00"

                ' The attendee list is replaced as a whole by the calendar's list.
                visit_upd.contacts = pos(4)
                visit_upd.cssclass = "standardmod"


                Exit For
            End If
        Next

        Me.merge_myvisitscalendar()
    End Sub

    ''' <summary>
    ''' Builds a new calendar visit from the same parameter layout. When the new time range overlaps
    ''' a visit of the same customer on the same day, the attendee is added to that visit and no new
    ''' visit is created.
    ''' </summary>
    Sub calendar_event_new()
        'provide parameter structure DOCID|VDATE|VDATE2|KUNNR|CONTACTS (<DOCNO>=<KUNRNR>;<DOCNO>=<KUNNR>;...) 
        Dim pos() As String = ic.ActionParameter.Split("|")
        Dim newvisit As New customervisit
        newvisit.is_new = True
        Dim ndatetime As Date
        ndatetime = Date.Parse(pos(1), Globalization.CultureInfo.InvariantCulture)
        Dim ndatetime2 As Date
        ndatetime2 = Date.Parse(pos(2), Globalization.CultureInfo.InvariantCulture)
        newvisit.vdate = ndatetime.Date
        newvisit.vdateymd = newvisit.vdate.ToString("yyyy-MM-dd")
        newvisit.vtime = ndatetime.ToString("HH:mm")
        newvisit.vdate2 = ndatetime.Date
        newvisit.vtime2 = ndatetime2.ToString("HH:mm")

        ' "HH:mm" strings are zero-padded, so comparing them as text orders them by time: "05:30"
        ' is below "06:00" and becomes "06:00". Starts are kept within 06:00–22:00 and ends within
        ' 07:00–23:00.
        If newvisit.vtime < "06:00" Then newvisit.vtime = "06:00"
        If newvisit.vtime > "22:00" Then newvisit.vtime = "22:00"

        If newvisit.vtime2 < "07:00" Then newvisit.vtime2 = "07:00"
        If newvisit.vtime2 > "23:00" Then newvisit.vtime2 = "23:00"

        ' An empty or all-zero customer in the parameter falls back to the currently selected
        ' customer.
        newvisit.kunnr = PadZero(pos(3), 10)
        If newvisit.kunnr.Trim("0"c) = "" Then newvisit.kunnr = PadZero(kunnr, 10)

        Dim sadresse As String = ""
        newvisit.contacts = pos(4)
        ' Only a single "partner=customer" pair has its partner padded. With several pairs, for
        ' example "a=b;c=d", the split gives three parts and the list is kept as given.
        Dim apos() As String = newvisit.contacts.Split("=")
        If apos.Length = 2 Then
            sadresse = PadZero(apos(0), 10)
            newvisit.contacts = sadresse & "=" & apos(1)
        End If

        newvisit.is_from_calendar = True

        ' Pending changes are searched first, skipping deleted visits and holidays. Two ranges
        ' overlap when the new start is at or before the existing end and the new end is at or
        ' after the existing start: 09:30–11:00 overlaps 09:00–10:00, but 10:30–11:00 does not.
        For Each visit As customervisit In myvisitscalendar_upd
            If visit.is_deleted = True Then
            ElseIf visit.is_holiday = True Then
            ElseIf newvisit.kunnr = visit.kunnr Then
                If newvisit.vdate = visit.vdate Then
                    If newvisit.vtime <= visit.vtime2 Then
                        If newvisit.vtime2 >= visit.vtime Then
                            ' This is a substring test, on the padded partner when one was
                            ' extracted, else on the whole new list. An attendee already present
                            ' is not added a second time.
                            If visit.contacts.Contains(If(sadresse = "", newvisit.contacts, sadresse)) = False Then
                                visit.contacts += ";" & newvisit.contacts
                            End If
                            Me.merge_myvisitscalendar()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next

        ' Then the loaded calendar is searched in the same way. A visit whose attendees change is
        ' added to the pending list and merged; when the attendee is already present, nothing
        ' changes.
        For Each visit As customervisit In myvisitscalendar
            If newvisit.kunnr = visit.kunnr Then
                If visit.is_deleted = True OrElse visit.is_holiday = True Then
                ElseIf newvisit.vdate = visit.vdate Then
                    If newvisit.vtime <= visit.vtime2 Then
                        If newvisit.vtime2 >= visit.vtime Then
                            If visit.contacts.Contains(newvisit.contacts) = False Then
                                visit.contacts += ";" & newvisit.contacts
                                myvisitscalendar_upd.Add(visit)
                                Me.merge_myvisitscalendar()
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Next

        ' The address is copied from the customer whose number matches when leading zeros are
        ' ignored.
        For Each mycustomer As mycustomer In mycustomers_all
            If mycustomer.kunnr.TrimStart("0"c) = newvisit.kunnr.TrimStart("0"c) Then
                newvisit.name1 = mycustomer.name1
                newvisit.ort01 = mycustomer.ort01
                newvisit.pstlz = mycustomer.pstlz
                newvisit.stras = mycustomer.stras
                Exit For
            End If
        Next

        newvisit.ktext = ic.MessageText( _
      "TEXTSTRING_CALENDAR_VISIT", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing _
      )
        ' Temporary ids count up per session, so the third new visit gets "#3". Change, delete and
        ' edit recognise such ids by the "#" and do not pad them.
        myvisitscalendar_newcount += 1
        newvisit.visitid = "#" + myvisitscalendar_newcount.ToString
        myvisitscalendar_upd.Add(newvisit)
        Me.merge_myvisitscalendar()

    End Sub
    ''' <summary>
    ''' Marks the visit as deleted both among the pending changes and in the loaded calendar. The
    ''' loaded one is added to the pending list so the merge sees the deletion.
    ''' </summary>
    Sub calendar_event_delete()
        Dim docid As String = ic.ActionParameter.Trim
        If docid.Substring(0, 1) = "#" Then
        Else
            docid = PadZero(docid, 10)
        End If

        For Each visit As customervisit In myvisitscalendar_upd
            If visit.visitid = docid Then
                visit.is_deleted = True
                Exit For
            End If
        Next

        For Each visit As customervisit In Me.myvisitscalendar
            If visit.visitid = docid Then
                myvisitscalendar_upd.Add(visit)
                visit.is_deleted = True
                Exit For
            End If
        Next
        Me.merge_myvisitscalendar()
    End Sub
    ''' <summary>
    ''' The raw parameter is kept in calendar_actionparameter. The customer from the fourth field
    ''' becomes the current customer, and its master data is read before the visit screen opens.
    ''' </summary>
    Sub calendar_event_edit()
        calendar_actionparameter = ic.ActionParameter
        'provide parameter structure DOCID|VDATE|VDATE2|KUNNR|CONTACTS (<DOCNO>=<KUNRNR>;<DOCNO>=<KUNNR>;...) 
        Dim pos() As String = calendar_actionparameter.Split("|")
        Dim docid As String = pos(0)
        If docid.Substring(0, 1) = "#" Then
        Else
            docid = PadZero(docid, 10)
        End If
        kunnr = pos(3)
        Dim contacts As String = pos(4)

        dictionary.Insert("KUNNR", kunnr)
        kunnr = dictionary.GetItem("KUNNR")

        sapkna1.read_sapdata_immediate(kunnr)

        ' When the visit is found, its visitid is passed through the dictionary under "VISIT" to
        ' the customervisit screen.
        If Me.locate_myvisit_calendar(docid) = False Then
            ic.InfoMessage("", "Internal error, document " & docid & " not found", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Else
            dictionary.Insert("VISIT", myvisit.visitid)
            ic.NextScreen("customervisit", "")
        End If
    End Sub
End Class
