' Loads a customer's sales documents and prepares them for display. read_orders builds a
' positional input list, runs one remote function call, parses its tab-separated rows into
' allorders, then filters and sorts them into orders. Each filter method copies matching entries
' from a full list into a display list, using "*" as a wildcard, and then finds the selected
' document by vbeln with leading zeros ignored. The "new" lists are paged with from/to windows
' over database-loaded lists. The partner and condition requests drive an SAP GUI session through
' display transactions, copy a screen table into a Folder, drop blank trailing rows and close the
' session.
Imports guinet.guinet
Imports NormeLor
Imports System.Collections.Generic
Imports netchartdir

Imports System.Web.HttpContext
Imports S10.Outlook.Serializeable
Imports System.Web

Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web.Script.Serialization

Partial Public Class veltemex
    Inherits S10_veltemex



    ' ORDER

    ''' <summary>
    ''' Request sales orders
    ''' </summary>
    Public Sub read_orders()

        ' Cleared first so a run that finds no match leaves no stale selection index behind.
        selected_order_number = ""

        ' An empty customer number is reported before the cache check and before any remote call
        ' is built.
        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER")
        End If
        ' Cache hit: this customer's orders are already loaded, so the remote call is skipped and
        ' only the pending vbeln is resolved to its position in orders. For example, "0000012345"
        ' matches "12345" because both sides are trimmed of leading zeros. The index is stored as
        ' a plain number, without the tick suffix that the sort methods add.
        If kunnr = kunnr_orders Then
            If selected_order_vbeln <> "" Then
                Dim i As Integer = 0
                For Each o As order In orders
                    If o.vbeln.TrimStart("0") = selected_order_vbeln.TrimStart("0") Then
                        selected_order_number = i.ToString
                        Exit For
                    End If
                    i += 1
                Next
            End If
            ' The pending vbeln is consumed on both paths, so a later call does not select it
            ' again.
            selected_order_vbeln = ""
            Exit Sub
        End If

        ' On the reload path the vbeln is cleared before filter_orders calls sort_orders, so the
        ' selection ends at -1 after a fresh load.
        selected_order_vbeln = ""
        ' init_read_sapdata runs before the deferred calls execute and read_sapdata runs after
        ' them, so the two bracket the same RfcExecuteDeferredCalls.
        sapkna1.init_read_sapdata(kunnr, True)


        ' allorders is rebuilt from scratch. The input and output lists are emptied so that
        ' earlier rows cannot leak into this request.
        allorders.Clear()
        Dim inpfield As simplestring
        orders_input.Clear()
        orders_output.Clear()

        ' The fields are positional, so their order carries their meaning: customer, selection
        ' flag, sales org list, distribution channel list, division list, start date, order type
        ' list and a blank last field.
        inpfield = orders_input.AddNew
        inpfield.content = kunnr 'KUNNR

        inpfield = orders_input.AddNew
        ' "open", "openall" and "opencurryear" all start with "open" and send B. Every other value
        ' sends A.
        If orders_years.StartsWith("open") Then inpfield.content = "B" Else inpfield.content = "A"
        '   selection of orders (A = all | B = just open ones )

        inpfield = orders_input.AddNew
        ' A configured list takes precedence over the single value in the dictionary. The same
        ' pattern follows for VTWEG and SPART.
        If myuser.mycisconfig.ordervkorglist <> "" Then inpfield.content = myuser.mycisconfig.ordervkorglist Else inpfield.content = dictionary.GetItem("VKORG")

        inpfield = orders_input.AddNew
        If myuser.mycisconfig.ordervtweglist <> "" Then inpfield.content = myuser.mycisconfig.ordervtweglist Else inpfield.content = dictionary.GetItem("VTWEG")

        inpfield = orders_input.AddNew
        If myuser.mycisconfig.orderspartlist <> "" Then inpfield.content = myuser.mycisconfig.orderspartlist Else inpfield.content = dictionary.GetItem("SPART")

        'ERDAT = set date for last days

        Dim datum As String = ""
        ' dauer counts months when positive and days when negative. "6" gives six months back,
        ' "open" gives 12 months and "openall" gives 6000 months. A value such as "curryear"
        ' leaves dauer at 0 and datum empty unless the check below sets it.
        Dim dauer As Integer = 0
        If IsNumeric(orders_years) Then dauer = CInt(orders_years)
        If orders_years = "open" Then dauer = 12
        If orders_years = "openall" Then dauer = 6000
        If dauer > 0 Then
            Dim d As DateTime = DateTime.Now
            d = d.AddMonths(-dauer)
            datum = d.ToString("yyyyMMdd")
        End If
        ' A negative number is taken as days, so "-30" gives a start date 30 days back, formatted
        ' as yyyyMMdd.
        If dauer < 0 Then
            Dim d As DateTime = DateTime.Now
            d = d.AddDays(dauer)
            datum = d.ToString("yyyyMMdd")
        End If
        ' This overrides any earlier date: the current year followed by "0101", which is January
        ' 1.
        If orders_years = "opencurryear" OrElse orders_years = "curryear" Then datum = DateTime.Today.Year.ToString & "0101"
        inpfield = orders_input.AddNew
        inpfield.content = datum

        inpfield = orders_input.AddNew
        inpfield.content = myuser.mycisconfig.orderauartlist

        inpfield = orders_input.AddNew
        inpfield.content = "" 'open data not needed

        ' The request is queued here and carried out by RfcExecuteDeferredCalls, which fills
        ' orders_output and collects messages in rfcmessages.
        ic.RfcRequest("CIS.SALES_DOCUMENTS2", "S", orders_input, orders_output)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' kunnr_orders stays empty until parsing and filtering finish. If a row fails midway, the
        ' cache check above does not treat the partial list as loaded.
        kunnr_orders = ""
        sapkna1.read_sapdata(kunnr)
        For Each inpfield In orders_output
            ' Each row must have at least 22 tab-separated columns, indices 0 to 21, or the
            ' indexing below throws. Column 5 goes through decparse and columns 10, 12 and 13 go
            ' through Parsedate.
            Dim data() As String = inpfield.content.Split(vbTab)
            Dim order As order = CType(allorders.AddNew, order)
            order.vbeln = data(0)
            order.auart = data(1)
            order.auartt = data(2)
            order.status = data(3)
            order.bstnk = data(4)
            order.netwr = decparse(data(5))
            order.bstdk = data(6)
            order.waerk = data(7)
            order.wldat = data(8)
            order.statu = data(9)
            order.erdat = Parsedate(data(10))
            order.ernam = data(11)
            order.bnddt = Parsedate(data(12).Trim)
            order.angdt = Parsedate(data(13).Trim)
            order.vkbur = data(14).Trim
            order.awahr = data(15).Trim
            order.vkorg = data(16).Trim
            order.vtweg = data(17).Trim
            order.spart = data(18).Trim
            order.addontext = data(19).Trim
            order.pernr = data(20).Trim
            order.pernrname = data(21).Trim
            ' These are empty span placeholders with vbeln-based ids, for example
            ' orddetails_0000012345, which give detail content a target to be placed into.
            order.order_details = "<span id='orddetails_" & order.vbeln & "'></span>"
            order.id_vbeln = "<span id='" & order.vbeln & "'></span>"
        Next

        ' The filtered view is built first. Only then are the customer and the loaded flag
        ' published.
        filter_orders()
        kunnr_orders = kunnr
        orders_loaded = True
    End Sub

    ''' <summary>
    ''' Rebuilds orders from allorders, keeping the entries whose ernam equals orders_ernam, or all
    ''' of them when it is "*", then re-sorts.
    ''' </summary>
    Public Sub filter_orders()
        orders.Clear()

        For Each o As order In allorders
            If orders_ernam = "*" OrElse orders_ernam = CType(o, order).ernam Then orders.Add(o)
        Next
        sort_orders()
    End Sub

    ''' <summary>
    ''' An inquiry is kept only if both ernam and pernr match their filters, where each filter may
    ''' be "*".
    ''' </summary>
    Public Sub filter_inquiries()
        inquiries.Clear()

        For Each o As order In allinquiries
            If inquiries_ernam = "*" OrElse inquiries_ernam = CType(o, order).ernam Then
                If inquiries_pernr = "*" OrElse inquiries_pernr = CType(o, order).pernr Then
                    inquiries.Add(o)
                End If
            End If
        Next

        sort_inquiries()
    End Sub

    ''' <summary>
    ''' Same two-filter rule as inquiries, applied from alloffers into offers.
    ''' </summary>
    Public Sub filter_offers()
        offers.Clear()

        For Each o As order In alloffers
            If offers_ernam = "*" OrElse offers_ernam = CType(o, order).ernam Then
                If offers_pernr = "*" OrElse offers_pernr = CType(o, order).pernr Then
                    offers.Add(o)
                End If
            End If
        Next

        sort_offers()
    End Sub


    '  TakeAI

    ''' <summary>
    ''' TakeAI, reading the inquiries from a database.
    ''' </summary>
    Public Sub filter_newinquiries()

        ' Resets the page window to the first page. With a step of 20 the window is entries 1 to
        ' 20.
        newinquiries_display_from = 1
        newinquiries_display_to = newinquiries_display_step

        read_newinquiries()

    End Sub

    ''' <summary>
    ''' Every filter match is counted, but only matches whose 1-based count falls in from..to are
    ''' added. With from 21, to 40 and 30 matches, entries 21 to 30 are shown, the total is 30 and
    ''' to is clamped to 30.
    ''' </summary>
    Public Sub read_newinquiries()
        newinquiries.Clear()
        newinquiries_total_display = 0

        For Each o As order In newinquiriesdb
            If newinquiries_ernam = "*" OrElse newinquiries_ernam = CType(o, order).ernam Then
                If newinquiries_pernr = "*" OrElse newinquiries_pernr = CType(o, order).pernr Then

                    newinquiries_total_display = newinquiries_total_display + 1
                    If newinquiries_total_display >= newinquiries_display_from And _
                        newinquiries_total_display <= newinquiries_display_to Then

                        newinquiries.Add(o)

                    End If
                End If
            End If
        Next

        ' The clamp keeps the shown range within the actual count on the last or only page.
        If newinquiries_display_to > newinquiries_total_display Then
            newinquiries_display_to = newinquiries_total_display
        End If

        ' The selection is resolved against the current page only, so its index is relative to the
        ' page.
        newinquiries_set_selected()

    End Sub


    ''' <summary>
    ''' TakeAI, reading the offers from a database.
    ''' </summary>
    Public Sub filter_newoffers()

        newoffers_display_from = 1
        newoffers_display_to = newoffers_display_step

        read_newoffers()

    End Sub

    ''' <summary>
    ''' Offers are paged the same way as inquiries, from newoffersdb.
    ''' </summary>
    Public Sub read_newoffers()
        newoffers.Clear()
        newoffers_total_display = 0

        For Each o As order In newoffersdb
            If newoffers_ernam = "*" OrElse newoffers_ernam = CType(o, order).ernam Then
                If newoffers_pernr = "*" OrElse newoffers_pernr = CType(o, order).pernr Then

                    newoffers_total_display = newoffers_total_display + 1
                    If newoffers_total_display >= newoffers_display_from And _
                        newoffers_total_display <= newoffers_display_to Then

                        newoffers.Add(o)

                    End If
                End If
            End If
        Next

        If newoffers_display_to > newoffers_total_display Then
            newoffers_display_to = newoffers_total_display
        End If

        newoffers_set_selected()
    End Sub


    ''' <summary>
    ''' TakeAI, reading the orders from a database.
    ''' </summary>
    Public Sub filter_neworders()

        neworders_display_from = 1
        neworders_display_to = neworders_display_step

        read_neworders()
    End Sub

    Public Sub read_neworders()
        neworders.Clear()
        neworders_total_display = 0

        ' A minimum of 0 turns the value filter off, including for negative netwr. With 1000, an
        ' order of 999.50 is skipped.
        Dim min As Decimal = decparse(neworders_minvalue)

        For Each o As order In newordersdb
            If o.netwr >= min OrElse min = 0 Then
                ' The order type must match exactly unless the filter is "*".
                If CType(o, order).auart = neworders_auart OrElse neworders_auart = "*" Then

                    neworders_total_display = neworders_total_display + 1
                    If neworders_total_display >= neworders_display_from And _
                        neworders_total_display <= neworders_display_to Then

                        neworders.Add(o)

                    End If
                End If
            End If
        Next

        If neworders_display_to > neworders_total_display Then
            neworders_display_to = neworders_total_display
        End If

        neworders_set_selected()
    End Sub


    ' SORTS 

    Public Sub sort_orders()

        ' Sorts in place. The selection index below refers to this sorted order.
        orders.Sort(orders_sort)

        Dim number As Integer

        ' -1 means no selection is shown.
        selected_order_number = -1

        If selected_order_vbeln <> "" Then
            number = 0
            For Each o As order In orders
                If o.vbeln.TrimStart("0") = selected_order_vbeln.TrimStart("0") Then
                    ' The index is followed by "#" and the current tick count, so the value
                    ' differs on each call even when the position is unchanged. The loop has no
                    ' Exit For, so with duplicate vbelns the last match wins.
                    selected_order_number = number.ToString & "#" & DateTime.Now.Ticks.ToString  'for refreshing the ajax data
                End If
                number += 1
            Next
        End If

    End Sub


    Public Sub sort_inquiries()

        ' Same sort-then-locate pattern as sort_orders, for inquiries.
        inquiries.Sort(inquiries_sort)

        Dim number As Integer

        selected_inquiry_number = -1

        If selected_inquiry_vbeln <> "" Then
            number = 0
            For Each o As order In inquiries
                If o.vbeln.TrimStart("0") = selected_inquiry_vbeln.TrimStart("0") Then
                    selected_inquiry_number = number.ToString & "#" & DateTime.Now.Ticks.ToString
                End If
                number += 1
            Next
        End If

    End Sub

    Public Sub sort_offers()

        ' Same sort-then-locate pattern, for offers.
        offers.Sort(offers_sort)

        Dim number As Integer

        selected_offer_number = -1

        If selected_offer_vbeln <> "" Then
            number = 0
            For Each o As order In offers
                If o.vbeln.TrimStart("0") = selected_offer_vbeln.TrimStart("0") Then
                    selected_offer_number = number.ToString & "#" & DateTime.Now.Ticks.ToString   'for refreshing the ajax data
                End If
                number += 1
            Next
        End If
    End Sub


    'TakeAI - newinquiries/newoffers/neworders

    Public Sub sort_newinquiries()
        ' The whole database list is sorted. Filtering then restarts paging, so any re-sort
        ' returns to the first page.
        newinquiriesdb.Sort(newinquiries_sort)  'sorting database
        filter_newinquiries()   'filtering and displaying
    End Sub

    Public Sub newinquiries_set_selected()
        Dim number As Integer

        selected_inquiry_number = -1

        If selected_inquiry_vbeln <> "" Then
            number = 0
            For Each o As order In newinquiries
                If o.vbeln.TrimStart("0") = selected_inquiry_vbeln.TrimStart("0") Then
                    selected_inquiry_number = number.ToString & "#" & DateTime.Now.Ticks.ToString
                End If
                number += 1
            Next
        End If
    End Sub
    Public Sub sort_newoffers()
        newoffersdb.Sort(newoffers_sort)
        filter_newoffers()
    End Sub

    ''' <summary>
    ''' Finds the selected offer's position within the current page of newoffers.
    ''' </summary>
    Public Sub newoffers_set_selected()
        Dim number As Integer

        selected_offer_number = -1

        If selected_offer_vbeln <> "" Then
            number = 0
            For Each o As order In newoffers
                If o.vbeln.TrimStart("0") = selected_offer_vbeln.TrimStart("0") Then
                    selected_offer_number = number.ToString & "#" & DateTime.Now.Ticks.ToString  'for refreshing the ajax data
                End If
                number += 1
            Next
        End If
        
    End Sub
    Public Sub sort_neworders()
        ' Sorts newordersdb and restarts paging from the first page.
        newordersdb.Sort(neworders_sort)
        filter_neworders()
    End Sub

    ''' <summary>
    ''' Finds the selected order's position within the current page of neworders.
    ''' </summary>
    Public Sub neworders_set_selected()

        selected_order_number = -1

        If selected_order_vbeln <> "" Then
            Dim number As Integer = 0
            For Each o As order In neworders
                If o.vbeln.TrimStart("0") = selected_order_vbeln.TrimStart("0") Then
                    selected_order_number = number.ToString & "#" & DateTime.Now.Ticks.ToString   'for refreshing the ajax data
                End If
                number += 1
            Next
        End If

    End Sub


    Public Sub RequestOrder()
        ' Delegates to order_detail.
        order_detail.read_order_details()
    End Sub

    ''' <summary>
    ''' Shows the order in VA03, opens its partner screen and copies that table into
    ''' order_partner.partner.
    ''' </summary>
    Public Sub RequestOrderPartners()
        Dim zw As String
        sapgui = saplogon()

        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub

        ' Padded to the 10-character document number before it is entered into the screen field.
        vbeln = PadZero(vbeln, 10)

        ' The /N prefix ends any current transaction and starts VA03 fresh.
        sapgui.Enter("/NVA03", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        ' MessageText is read before the next Enter replaces it. This variant returns to VA03
        ' instead of closing the session.
        If Not sapgui.Enter("", True, True, True) Then
            zw = sapgui.MessageText
            sapgui.Enter("/NVA03", True, False, False)
            ic.ErrorMessage("CONFIRMATION_NOT_POSSIBLE", zw)
        End If
        Dim ketdat As String = sapgui.GetField("RV45A-KETDAT", False)

        ' This function code opens the partner screen, and the GUI table is read from it.
        sapgui.Enter("=KPAR_SUB", True, False, True) 'Partner
        Dim partner As Folder = order_partner.partner
        sapgui.TableToFolder(partner, "PARTNER_OVERVIEW")

        ' Only trailing rows with an empty partner function are removed. A blank row between
        ' filled rows stays.
        While partner.Count > 0 AndAlso CType(partner(partner.Count - 1), partnerinfo).parvw = "" : partner.RemoveAt(partner.Count - 1) : End While

        'Replace empty partner numbers with SAP-ID
        For Each p As partnerinfo In partner
            ' When the partner number is empty, partner_ext is copied into it.
            If CType(p, partnerinfo).partner = "" Then
                CType(p, partnerinfo).partner = CType(p, partnerinfo).partner_ext
            End If
        Next

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Same sequence as the order variant through VA13. On failure the message is saved, the
    ''' session is closed and then the error is reported.
    ''' </summary>
    Public Sub RequestInquiryPartners()
        sapgui = saplogon()

        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub

        vbeln = PadZero(vbeln, 10)

        sapgui.Enter("/NVA13", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim mess As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("CONFIRMATION_NOT_POSSIBLE", mess)
        End If

        sapgui.Enter("=KPAR_SUB", True, False, True) 'Partner
        Dim partner As Folder = inquiry_partner.partner
        sapgui.TableToFolder(partner, "PARTNER_OVERVIEW")
        While partner.Count > 0 AndAlso CType(partner(partner.Count - 1), partnerinfo).parvw = "" : partner.RemoveAt(partner.Count - 1) : End While

        'Replace empty partner numbers with SAP-ID
        For Each p As partnerinfo In partner
            If CType(p, partnerinfo).partner = "" Then
                CType(p, partnerinfo).partner = CType(p, partnerinfo).partner_ext
            End If
        Next

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Same sequence through VA23 for offers, filling offer_partner.partner.
    ''' </summary>
    Public Sub RequestOfferPartners()

        sapgui = saplogon()

        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub

        vbeln = PadZero(vbeln, 10)

        sapgui.Enter("/NVA23", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim mess As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("CONFIRMATION_NOT_POSSIBLE", mess)
        End If

        sapgui.Enter("=KPAR_SUB", True, False, True) 'Partner
        Dim partner As Folder = offer_partner.partner
        sapgui.TableToFolder(partner, "PARTNER_OVERVIEW")
        While partner.Count > 0 AndAlso CType(partner(partner.Count - 1), partnerinfo).parvw = "" : partner.RemoveAt(partner.Count - 1) : End While

        'Replace empty partner numbers with SAP-ID
        For Each p As partnerinfo In partner
            If CType(p, partnerinfo).partner = "" Then
                CType(p, partnerinfo).partner = CType(p, partnerinfo).partner_ext
            End If
        Next

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' The action parameter is loaded into the dictionary first. The transaction runs only when a
    ''' VBELN key is present.
    ''' </summary>
    Public Sub RequestOrderConditions()
        sapgui = saplogon()
        dictionary.keydictionary(ic.ActionParameter)

        ' Vorbelegung des Dictionaries
        If dictionary.ContainsKey("VBELN") Then
            Dim vbeln As String = dictionary.GetItem("VBELN")
            vbeln = PadZero(vbeln, 10)
            sapgui.Enter("/NVA03", True, False, False)
            sapgui.SetField("VBAK-VBELN", vbeln)
            If Not sapgui.Enter("", True, True, True) Then
                Dim mess As String = sapgui.MessageText
                QuitSapgui()
                ic.ErrorMessage("VA03_NOT_CALLABLE", mess)
            End If

            ' Opens the conditions screen. Trailing rows whose trimmed vtext is empty are removed
            ' before AddonFilterConditions runs.
            sapgui.Enter("=KKO1", True, False, True) 'Konditionen
            Dim konditionen As Folder = order_conditions.conditions
            sapgui.TableToFolder(konditionen, "KONDITIONEN")
            While konditionen.Count > 0 AndAlso CType(konditionen(konditionen.Count - 1), komv).vtext.Trim() = "" : konditionen.RemoveAt(konditionen.Count - 1) : End While

            AddonFilterConditions(konditionen)

            QuitSapgui()
        End If
    End Sub

    ''' <summary>
    ''' Inquiry conditions through VA13, into inquiry_conditions.conditions, using an empty table
    ''' name for TableToFolder.
    ''' </summary>
    Public Sub RequestInquiryConditions()
        sapgui = saplogon()
        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)
        sapgui.Enter("/NVA13", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim mess As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("VA23_NOT_CALLABLE", mess)
        End If

        sapgui.Enter("=KKO1", True, False, True) 'Konditionen
        Dim konditionen As Folder = inquiry_conditions.conditions
        sapgui.TableToFolder(konditionen, "")
        While konditionen.Count > 0 AndAlso CType(konditionen(konditionen.Count - 1), komv).vtext.Trim() = "" : konditionen.RemoveAt(konditionen.Count - 1) : End While

        AddonFilterConditions(konditionen)

        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Offer conditions through VA23, into offer_conditions.conditions, with the same
    ''' trailing-blank trimming.
    ''' </summary>
    Public Sub RequestOfferConditions()
        sapgui = saplogon()
        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)
        sapgui.Enter("/NVA23", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim mess As String = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("VA23_NOT_CALLABLE", mess)
        End If

        sapgui.Enter("=KKO1", True, False, True) 'Konditionen
        Dim konditionen As Folder = offer_conditions.conditions
        sapgui.TableToFolder(konditionen, "KONDITIONEN")
        While konditionen.Count > 0 AndAlso CType(konditionen(konditionen.Count - 1), komv).vtext.Trim() = "" : konditionen.RemoveAt(konditionen.Count - 1) : End While

        AddonFilterConditions(konditionen)

        QuitSapgui()
    End Sub


End Class
