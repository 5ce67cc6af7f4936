' Builds sales views for one customer from remote function call results and from statistics rows
' already held in stats001periods_db. The document-flow methods read a document number from the
' shared dictionary and pad it to ten characters. They send it through the shared
' orderpos_docflow_input and orderpos_docflow_output lists and render the tab-separated result
' lines into an HTML string, then raise that view's change counter. The inquiry and offer readers
' fill allinquiries or alloffers from CIS.SALES_DOCUMENTS2 only when the customer number differs
' from the one stored after the last load. The statistics methods regroup the stored rows into
' stats001periods, either by month or by product hierarchy.
Imports System.Web
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports guinet
Imports s10cisaddon
Imports Newtonsoft.Json
Imports System.Text
Imports System.Web.Script.Serialization
Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Renders the document flow of the order in the dictionary's VBELN. An empty VBELN leaves
    ''' order_docflow_html and its counter untouched, so the previous rendering stays in place.
    ''' </summary>
    Sub RequestOrderDocflow()
        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then
            Exit Sub
        End If
        vbeln = PadZero(vbeln, 10)
        ' Both lists are shared with the other document-flow methods and AddNew appends, so they
        ' are emptied first; otherwise the old input lines would be sent again and old output rows
        ' rendered again.
        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()

        Dim docnumber = DirectCast(orderpos_docflow_input.AddNew(), simplestring)
        docnumber.content = vbeln
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output, True)
        ' The output list is read only after the deferred calls have executed, so this call must
        ' come before the loop below.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim sb = New System.Text.StringBuilder
        sb.Append("<div style='font-size:13px;'>")
        For Each docflowline In orderpos_docflow_output
            ' Each output line must hold at least four tab-separated fields (application, type
            ' text, document number, date); a shorter line makes the indexing throw. The first
            ' field is read but not rendered.
            Dim dataarray As String() = docflowline.content.Split(vbTab)
            Dim appl = dataarray(0)
            Dim typet = dataarray(1)
            Dim docnumber1 = dataarray(2)
            Dim sdate = dataarray(3)

            sb.Append("<div class='table-row g-text-left'>")
            sb.Append("<div class='outputcelldiv' style='padding-left:8px;padding-right:8px; clear:both;'>")

            sb.Append("<div class='outputcelldiv' style='width:100px;'>" + formatDate(sdate) + "</div>")
            sb.Append("<div class='outputcelldiv' style='width:240px;'>" + typet + "</div>")
            ' Leading zeros are dropped for display, so "0000004711" is shown as "4711".
            sb.Append("<div class='outputcelldiv' style='width:160px;'>" + docnumber1.TrimStart("0"c) + "</div>")
            sb.Append("</div></div>")
        Next
        sb.Append("</div><br>")

        order_docflow_html = sb.ToString()
        ' The counter is raised on every completed build, even when no rows came back and the HTML
        ' is only the empty wrapper.
        order_docflow_changelevel += 1
    End Sub
    ''' <summary>
    ''' Same request and parsing as RequestOrderDocflow, but the cells are plain floated divs
    ''' without the outputcelldiv class, and the result goes to inquiry_docflow_html.
    ''' </summary>
    Sub RequestInquiryDocflow()
        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then
            Exit Sub
        End If
        vbeln = PadZero(vbeln, 10)
        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()

        Dim docnumber = DirectCast(orderpos_docflow_input.AddNew(), simplestring)
        docnumber.content = vbeln
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output, True)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim sb = New System.Text.StringBuilder
        sb.Append("<div style='font-size:13px;'>")
        For Each docflowline In orderpos_docflow_output
            Dim dataarray As String() = docflowline.content.Split(vbTab)
            Dim appl = dataarray(0)
            Dim typet = dataarray(1)
            Dim docnumber1 = dataarray(2)
            Dim sdate = dataarray(3)

            sb.Append("<div class='table-row g-text-left'>")
            sb.Append("<div style='padding-left:8px;padding-right:5px; clear:both;'>")

            sb.Append("<div style='float:left;width:100px;'>" + formatDate(sdate) + "</div>")
            sb.Append("<div style='float:left;width:240px;'>" + typet + "</div>")
            sb.Append("<div style='float:left;width:160px;'>" + docnumber1.TrimStart("0"c) + "</div>")
            sb.Append("</div></div>")
        Next
        sb.Append("</div><br>")

        inquiry_docflow_html = sb.ToString()
        inquiry_docflow_changelevel += 1
    End Sub
    ''' <summary>
    ''' Identical to RequestInquiryDocflow except that the result is stored in offer_docflow_html
    ''' and offer_docflow_changelevel is raised.
    ''' </summary>
    Sub RequestOfferDocflow()
        Dim vbeln As String = dictionary.GetItem("VBELN")
        If vbeln = "" Then
            Exit Sub
        End If
        vbeln = PadZero(vbeln, 10)
        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()

        Dim docnumber = DirectCast(orderpos_docflow_input.AddNew(), simplestring)
        docnumber.content = vbeln
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output, True)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim sb = New System.Text.StringBuilder
        sb.Append("<div style='font-size:13px;'>")
        For Each docflowline In orderpos_docflow_output
            Dim dataarray As String() = docflowline.content.Split(vbTab)
            Dim appl = dataarray(0)
            Dim typet = dataarray(1)
            Dim docnumber1 = dataarray(2)
            Dim sdate = dataarray(3)

            sb.Append("<div class='table-row g-text-left'>")
            sb.Append("<div style='padding-left:8px;padding-right:5px; clear:both;'>")

            sb.Append("<div style='float:left;width:100px;'>" + formatDate(sdate) + "</div>")
            sb.Append("<div style='float:left;width:240px;'>" + typet + "</div>")
            sb.Append("<div style='float:left;width:160px;'>" + docnumber1.TrimStart("0"c) + "</div>")
            sb.Append("</div></div>")
        Next
        sb.Append("</div><br>")

        offer_docflow_html = sb.ToString()
        offer_docflow_changelevel += 1

    End Sub
    Sub read_inquiries_new()
        ' Clearing the stored customer number makes read_inquiries see a mismatch and reload from
        ' the backend, even for the customer already loaded.
        kunnr_inquiries = ""
        read_inquiries()
    End Sub
    Sub read_inquiries()
        selected_inquiry_number = ""

        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER")
        End If
        ' When this customer's inquiries are already loaded, only the filter runs again over
        ' allinquiries; no backend call is made.
        If kunnr = kunnr_inquiries Then
            filter_inquiries()
        Else
            selected_inquiry_vbeln = ""
            ' init_read_sapdata runs before the sales-document call and read_sapdata after it, so
            ' both run around the request.
            sapkna1.init_read_sapdata(kunnr, True)
            allinquiries.Clear()
            inquiries.Clear()
            orders_input.Clear()
            orders_output.Clear()

            ' fromdate stays empty unless inquiries_years is numeric (months back from now, e.g.
            ' "6" gives the date six months ago as yyyyMMdd) or "curryear" (January 1 of this
            ' year). The value "open" also leaves it empty.
            Dim fromdate As String = ""
            If IsNumeric(inquiries_years) Then
                Dim monthnumber As Integer = inquiries_years
                Dim now1 As DateTime = DateTime.Now
                now1 = now1.AddMonths(-monthnumber)
                fromdate = now1.ToString("yyyyMMdd")
            End If
            If inquiries_years = "curryear" Then
                fromdate = DateTime.Today.Year.ToString & "0101"
            End If

            ' The input lines carry no names, so their order is the contract: customer, selection
            ' mode, sales organization, distribution channel, division, from-date, document types,
            ' partner function. Inserting or dropping a line shifts every later parameter.
            Dim line As simplestring
            line = orders_input.AddNew
            line.content = kunnr

            line = orders_input.AddNew
            ' Values starting with "open" select mode "G", all others "F". For example, "open12"
            ' takes Substring(4) = "12" and goes twelve months back, while "opencurryear" starts
            ' at January 1. A non-numeric suffix fails the conversion to Integer.
            If inquiries_years.StartsWith("open") Then
                line.content = "G"
                Select Case inquiries_years
                    Case "opencurryear"
                        fromdate = DateTime.Today.Year.ToString & "0101"
                    Case "open"
                    Case Else
                        Dim monthnumber As Integer = inquiries_years.Substring(4)
                        Dim now1 As DateTime = DateTime.Now
                        now1 = now1.AddMonths(-monthnumber)
                        fromdate = now1.ToString("yyyyMMdd")
                End Select
            Else
                line.content = "F"
            End If

            line = orders_input.AddNew()
            ' A configured list takes precedence over the dictionary value; the same rule is
            ' applied to the channel and division lines below.
            If myuser.mycisconfig.inquiryvkorglist <> "" Then
                line.content = myuser.mycisconfig.inquiryvkorglist
            Else
                line.content = dictionary.GetItem("VKORG")
            End If

            line = orders_input.AddNew()
            If myuser.mycisconfig.inquiryvtweglist <> "" Then
                line.content = myuser.mycisconfig.inquiryvtweglist
            Else
                line.content = dictionary.GetItem("VTWEG")
            End If
            line = orders_input.AddNew()
            If myuser.mycisconfig.inquiryspartlist <> "" Then
                line.content = myuser.mycisconfig.inquiryspartlist
            Else
                line.content = dictionary.GetItem("SPART")
            End If

            line = orders_input.AddNew()
            line.content = fromdate

            line = orders_input.AddNew()
            line.content = myuser.mycisconfig.inquiryauartlist

            line = orders_input.AddNew()
            ' The default partner function is sent only when partner-number selection is switched
            ' on for inquiries; otherwise an empty line keeps the position.
            If myuser.mycisconfig.pernrselection_inquiries Then
                line.content = myuser.mycisconfig.parvw_ve_default
            Else
                line.content = ""
            End If
            ic.RfcRequest("CIS.SALES_DOCUMENTS2", "S", orders_input, orders_output, True)
            ic.RfcExecuteDeferredCalls(rfcmessages)
            ' The stored key is emptied before parsing and set again only at the end. If parsing
            ' throws, the next call therefore reloads instead of trusting a half-filled list.
            kunnr_inquiries = ""
            sapkna1.read_sapdata(kunnr)
            Dim datarray As String()
            Dim newinquiry As order
            ' Each result line must have at least 22 tab-separated fields (indexes 0 to 21). The
            ' amount goes through decparse and the three date fields through parseDate; all other
            ' fields are trimmed strings.
            For Each line In orders_output
                datarray = line.content.Split(CChar(vbTab))
                newinquiry = allinquiries.AddNew()
                newinquiry.vbeln = datarray(0).Trim
                newinquiry.auart = datarray(1).Trim
                newinquiry.auartt = datarray(2).Trim
                newinquiry.status = datarray(3).Trim
                newinquiry.bstnk = datarray(4).Trim
                newinquiry.netwr = decparse(datarray(5))
                newinquiry.bstdk = datarray(6).Trim
                newinquiry.waerk = datarray(7).Trim
                newinquiry.wldat = datarray(8).Trim
                newinquiry.statu = datarray(9).Trim
                newinquiry.erdat = parseDate(datarray(10).Trim)
                newinquiry.ernam = datarray(11).Trim
                newinquiry.bnddt = parseDate(datarray(12).Trim)
                newinquiry.angdt = parseDate(datarray(13).Trim)
                newinquiry.vkbur = datarray(14).Trim
                newinquiry.awahr = datarray(15).Trim
                newinquiry.vkorg = datarray(16).Trim
                newinquiry.vtweg = datarray(17).Trim
                newinquiry.spart = datarray(18).Trim
                newinquiry.addontext = datarray(19).Trim
                newinquiry.pernr = datarray(20).Trim
                newinquiry.pernrname = datarray(21).Trim
                ' Two empty span placeholders are stored per inquiry, with ids "orddetails_" plus
                ' the document number and the bare document number.
                newinquiry.order_details = "<span id='orddetails_" & newinquiry.vbeln & "'></span>"
                newinquiry.id_vbeln = "<span id='" & newinquiry.vbeln & "'></span>"
            Next
            filter_inquiries()

            ' The customer number is stored only after filtering has completed, which marks the
            ' cache as valid for the comparison at the top.
            kunnr_inquiries = kunnr
            inquiries_loaded = True
        End If
    End Sub
    Sub RequestInquiry()
        inquiry_detail.read_inquiry_details()
    End Sub
    Sub read_offers_new()
        ' Forces read_offers to reload by clearing the customer number it compares against.
        kunnr_offers = ""
        read_offers()
    End Sub
    Sub read_offers()
        selected_offer_number = ""

        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER")
        End If
        ' Unlike read_inquiries, a cache hit does not filter again. Instead it turns a pending
        ' selected_offer_vbeln into the zero-based position of that offer in offers, comparing
        ' without leading zeros ("0000004711" matches "4711"). The pending number is then cleared
        ' so it is used once; if no offer matches, selected_offer_number stays empty.
        If kunnr = kunnr_offers Then
            If selected_offer_vbeln <> "" Then
                Dim i As Integer = 0
                For Each ord As order In offers
                    If ord.vbeln.TrimStart("0"c) = selected_offer_vbeln.TrimStart("0"c) Then
                        selected_offer_number = i.ToString
                        Exit For
                    End If
                    i += 1
                Next
                selected_offer_vbeln = ""
            End If
        Else
            selected_offer_vbeln = ""
            sapkna1.init_read_sapdata(kunnr, True)
            alloffers.Clear()
            offers.Clear()
            orders_input.Clear()
            orders_output.Clear()

            Dim fromdate As String = ""
            If IsNumeric(offers_years) Then
                Dim monthnumber As Integer = offers_years
                Dim now1 As DateTime = DateTime.Now
                now1 = now1.AddMonths(-monthnumber)
                fromdate = now1.ToString("yyyyMMdd")
            End If
            If offers_years = "curryear" Then
                fromdate = DateTime.Today.Year.ToString & "0101"
            End If

            Dim line As simplestring
            line = orders_input.AddNew
            line.content = kunnr

            line = orders_input.AddNew
            ' Offers use mode "D" for open selections and "C" otherwise. The from-date rules are
            ' the same as for inquiries.
            If offers_years.StartsWith("open") Then
                line.content = "D"
                Select Case offers_years
                    Case "opencurryear"
                        fromdate = DateTime.Today.Year.ToString & "0101"
                    Case "open"
                    Case Else
                        Dim monthnumber As Integer = offers_years.Substring(4)
                        Dim now1 As DateTime = DateTime.Now
                        now1 = now1.AddMonths(-monthnumber)
                        fromdate = now1.ToString("yyyyMMdd")
                End Select
            Else
                line.content = "C"
            End If

            ' Sales organization, channel and division come from the inquiry* configuration lists
            ' here too; only the document-type line uses offerauartlist.
            line = orders_input.AddNew

            If myuser.mycisconfig.inquiryvkorglist <> "" Then
                line.content = myuser.mycisconfig.inquiryvkorglist
            Else
                line.content = dictionary.GetItem("VKORG")
            End If

            line = orders_input.AddNew()
            If myuser.mycisconfig.inquiryvtweglist <> "" Then
                line.content = myuser.mycisconfig.inquiryvtweglist
            Else
                line.content = dictionary.GetItem("VTWEG")
            End If
            line = orders_input.AddNew()
            If myuser.mycisconfig.inquiryspartlist <> "" Then
                line.content = myuser.mycisconfig.inquiryspartlist
            Else
                line.content = dictionary.GetItem("SPART")
            End If

            line = orders_input.AddNew
            line.content = fromdate

            line = orders_input.AddNew
            line.content = myuser.mycisconfig.offerauartlist

            line = orders_input.AddNew()
            If myuser.mycisconfig.pernrselection_offers Then
                line.content = myuser.mycisconfig.parvw_ve_default
            Else
                line.content = ""
            End If

            ic.RfcRequest("CIS.SALES_DOCUMENTS2", "S", orders_input, orders_output, True)
            ic.RfcExecuteDeferredCalls(rfcmessages)
            ' As with inquiries, the key is emptied before parsing so that a failure while
            ' building alloffers forces a reload next time.
            kunnr_offers = ""
            sapkna1.read_sapdata(kunnr)
            Dim datarray As String()
            Dim newoffer As order
            ' Same 22-field layout as the inquiry result, parsed into alloffers.
            For Each line In orders_output
                datarray = line.content.Split(CChar(vbTab))
                newoffer = alloffers.AddNew()
                newoffer.vbeln = datarray(0).Trim
                newoffer.auart = datarray(1).Trim
                newoffer.auartt = datarray(2).Trim
                newoffer.status = datarray(3).Trim
                newoffer.bstnk = datarray(4).Trim
                newoffer.netwr = decparse(datarray(5))
                newoffer.bstdk = datarray(6).Trim
                newoffer.waerk = datarray(7).Trim
                newoffer.wldat = datarray(8).Trim
                newoffer.statu = datarray(9).Trim
                newoffer.erdat = parseDate(datarray(10).Trim)
                newoffer.ernam = datarray(11).Trim
                newoffer.bnddt = parseDate(datarray(12).Trim)
                newoffer.angdt = parseDate(datarray(13).Trim)
                newoffer.vkbur = datarray(14).Trim
                newoffer.awahr = datarray(15).Trim
                newoffer.vkorg = datarray(16).Trim
                newoffer.vtweg = datarray(17).Trim
                newoffer.spart = datarray(18).Trim
                newoffer.addontext = datarray(19).Trim
                newoffer.pernr = datarray(20).Trim
                newoffer.pernrname = datarray(21).Trim
                newoffer.order_details = "<span id='orddetails_" & newoffer.vbeln & "'></span>"
                newoffer.id_vbeln = "<span id='" & newoffer.vbeln & "'></span>"
            Next
            filter_offers()

            ' Set last, so the cache counts as valid only after filter_offers has run.
            kunnr_offers = kunnr
            offers_loaded = True
        End If
    End Sub
    Sub RequestOffer()
        offer_detail.read_offer_details()
    End Sub

    ''' <summary>
    ''' Lists the orders raised against one contract item, with totals and a utilization percentage.
    ''' Both VBELN and POSNR are required; only VBELN is padded, and POSNR is sent as given as the
    ''' second input line.
    ''' </summary>
    Sub RequestContractOrders()
        'Get the properties
        Dim vbeln As String = dictionary.GetItem("VBELN")
        Dim posnr As String = dictionary.GetItem("POSNR")

        If vbeln = "" Or posnr = "" Then
            Exit Sub
        End If
        vbeln = PadZero(vbeln, 10)

        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()

        Dim docnumber = DirectCast(orderpos_docflow_input.AddNew(), simplestring)
        docnumber.content = vbeln
        docnumber = DirectCast(orderpos_docflow_input.AddNew(), simplestring)
        docnumber.content = posnr
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output, True)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim sb = New System.Text.StringBuilder

        Dim sumwment As Decimal = 0
        Dim sumneto As Decimal = 0
        Dim waers As String = ""
        Dim vrkme As String = ""
        Dim utilization As Decimal = 0
        ' The first field types each line. Type "00" supplies the utilization basis in field 4,
        ' type "01" is one order row with at least eight fields, and any other type is skipped.
        For Each docflowline In orderpos_docflow_output
            Dim dataarray As String() = docflowline.content.Split(vbTab)
            Dim dtype = dataarray(0)
            If dtype = "00" Then
                utilization = decparse(dataarray(4))
            End If
            If dtype = "01" Then
                ' The table is opened only when the first "01" row arrives. If none arrive, sb
                ' stays empty, and the check after the loop outputs "Keine Aufträge" instead of a
                ' table.
                If sb.Length = 0 Then
                    sb.Append("<table>")
                End If
                Dim appl = dataarray(1)
                Dim docnumber1 = dataarray(2)
                Dim sdate = dataarray(3)
                Dim netwr = dataarray(4)
                Dim waersrow = dataarray(5)
                ' An amount without a currency is blanked, so it is neither shown nor given a
                ' currency.
                If waersrow = "" Then
                    netwr = ""
                End If
                Dim vrkmerow = dataarray(6)
                Dim verprozrow = dataarray(7)
                ' Without a unit, the quantity is blanked too. Otherwise the unit code is looked
                ' up in t006a and replaced by its mseh3 text.
                If verprozrow = "" Then
                    vrkmerow = ""
                Else
                    Dim unitt006a As New t006a
                    unitt006a.msehi = verprozrow
                    unitt006a.ic.DatabaseRead(True)
                    verprozrow = unitt006a.mseh3
                End If

                sb.Append("<tr>")
                sb.Append("<td style='width:200px;'>" & appl & " " & docnumber1.TrimStart("0"c) & "</td>")
                sb.Append("<td style='width:90px;'>" & mys10cis.formatDate(sdate) & "</td>")
                sb.Append("<td style='width:100px; text-align:right;'>" & vrkmerow & "</td>")
                sb.Append("<td style='width:50px;  padding-left:4px;'> " & verprozrow & "</td>")

                sb.Append("<td style='width:96px; text-align:right;'>" & netwr & "</td>")


                sb.Append("<td style='width:40px; padding-left:4px;'>" & waersrow & "</td>")
                sb.Append("<td style='width:60px; padding-left:10px;'>" & "&nbsp;" & "</td>")
                sb.Append("</tr>")

                ' Quantities and amounts are summed across rows. The currency and unit shown in
                ' the total row are those of the last "01" row, with no check that the rows agree.
                sumwment += decparse(vrkmerow)
                sumneto += decparse(netwr)
                waers = waersrow
                vrkme = verprozrow
            End If
        Next
        If sb.Length <> 0 Then
            Dim utilization_perc As Integer = 0
            ' The percentage is the amount total over the "00" basis. For example, 2500 against
            ' 10000 gives Math.Round(250000 / 10000) = 25, shown as "25%". Math.Round rounds
            ' midpoints to even, so 12.5 becomes 12. A basis of zero or below leaves 0.
            If utilization > 0 Then
                utilization_perc = Math.Round((sumneto * 100) / utilization)
            End If
            sb.Append("<tr>")
            sb.Append("<td colspan=7><div style='border-width:1px 0px 0px 0px; border-style:solid; border-color:#a0a0a0; height:5px;'>&nbsp;</div></td>")
            sb.Append("<tr>")
            sb.Append("<td style='width:200px;'>" & "*" & "</td>")
            sb.Append("<td style='width:90px;'>" & "&nbsp;" & "</td>")
            ' The quantity total uses the plain Decimal ToString, while the amount total goes
            ' through decformat.
            sb.Append("<td style='width:100px; text-align:right;'>" & sumwment.ToString & "</td>")
            sb.Append("<td style='width:50px; padding-left:4px;'> " & vrkme & "</td>")

            sb.Append("<td style='width:96px; text-align:right;'>" & decformat(sumneto) & "</td>")

            sb.Append("<td style='width:40px; padding-left:4px;'>" & waers & "</td>")
            sb.Append("<td style='width:60px; padding-left:10px;'>" & utilization_perc.ToString & "%" & "</td>")
            sb.Append("</tr>")
            sb.Append("</table>")
        Else
            sb.Append("Keine Aufträge")
        End If
        contractorders_html = sb.ToString
        contractorders_changelevel += 1

        ' Unlike the document-flow methods, this one empties the shared lists after rendering as
        ' well as before.
        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()
    End Sub
    ''' <summary>
    ''' Spreads the stored rows for the selected sales type over month rows in stats001periods. Each
    ''' row's text must be a month number, or CInt throws. Example with rows for months 3 and 5:
    ''' January and February placeholders, March data, an April placeholder, May data, then June to
    ''' December placeholders, for 12 rows in all.
    ''' </summary>
    Sub RequestCustomerPeriods()
        Dim statsalestype = dictionary.GetItem("STATSALESTYPE")
        stats001periods.Clear()
        Dim newmonth As Integer = 1
        For Each stats1 As s001display In stats001periods_db
            If stats1.statsalestype = statsalestype Then
                ' Placeholder rows fill the gap up to the row's month. If a row repeats or
                ' precedes an earlier month, no gap is filled, and the row is labelled with the
                ' current counter rather than its own month.
                Do Until newmonth >= CInt(stats1.text)
                    Dim stats2 As s001display = stats001periods.AddNew
                    stats2.text = MonthName(newmonth)
                    newmonth += 1
                Loop

                Dim stats3 As s001display = stats001periods.AddNew
                stats3.ic.Copy(stats1)
                stats3.text = MonthName(newmonth)
                ' Zero amounts are set to null rather than kept as 0.
                If stats3.netwr0 = 0 Then
                    stats3.Slot().netwr0.SetNull()
                End If
                If stats3.netwr1 = 0 Then
                    stats3.Slot().netwr1.SetNull()
                End If
                If stats3.netwr2 = 0 Then
                    stats3.Slot().netwr2.SetNull()
                End If
                If stats3.netwr3 = 0 Then
                    stats3.Slot().netwr3.SetNull()
                End If
                If stats3.netwr4 = 0 Then
                    stats3.Slot().netwr4.SetNull()
                End If
                newmonth += 1
            End If
        Next
        ' Pads the remaining months up to December. When more than twelve matching rows exist,
        ' none are added and the list is longer than twelve.
        Do Until newmonth > 12
            Dim stats2 As s001display = stats001periods.AddNew
            stats2.text = MonthName(newmonth)
            newmonth += 1
        Loop
        stats001periods_changelevel += 1
    End Sub
    ''' <summary>
    ''' Same month layout as RequestCustomerPeriods, but rows must also match the product hierarchy
    ''' in STATPRODH. The change counter raised is stats002periods_changelevel.
    ''' </summary>
    Sub RequestCustomerPeriodsPC()
        Dim statsalestype = dictionary.GetItem("STATSALESTYPE")
        Dim prodh = dictionary.GetItem("STATPRODH")

        stats001periods.Clear()
        Dim newmonth As Integer = 1
        For Each stats001 As s001display In stats001periods_db
            If stats001.statsalestype = statsalestype AndAlso stats001.prodh = prodh Then
                Do Until newmonth >= CInt(stats001.text)
                    Dim stats2 As s001display = stats001periods.AddNew
                    stats2.text = MonthName(newmonth)
                    newmonth += 1
                Loop

                Dim stats3 As s001display = stats001periods.AddNew
                stats3.ic.Copy(stats001)
                stats3.text = MonthName(newmonth)
                If stats3.netwr0 = 0 Then
                    stats3.Slot().netwr0.SetNull()
                End If
                If stats3.netwr1 = 0 Then
                    stats3.Slot().netwr1.SetNull()
                End If
                If stats3.netwr2 = 0 Then
                    stats3.Slot().netwr2.SetNull()
                End If
                If stats3.netwr3 = 0 Then
                    stats3.Slot().netwr3.SetNull()
                End If
                If stats3.netwr4 = 0 Then
                    stats3.Slot().netwr4.SetNull()
                End If
                newmonth += 1
            End If
        Next
        Do Until newmonth > 12
            Dim stats2 As s001display = stats001periods.AddNew
            stats2.text = MonthName(newmonth)
            newmonth += 1
        Loop
        stats002periods_changelevel += 1
    End Sub

    ''' <summary>
    ''' Groups the selected sales type's rows by product hierarchy into one row per value. For
    ''' example, two rows for the same hierarchy with netwr0 of 100 and 50 become one row with 150.
    ''' The first row seen is copied and later rows are added into it field by field. Zero amounts
    ''' are not nulled here.
    ''' </summary>
    Sub RequestCustomerProductcategories()
        Dim statsalestype = dictionary.GetItem("STATSALESTYPE")
        stats001periods.Clear()

        For Each stats1 As s001display In stats001periods_db
            If stats1.statsalestype = statsalestype Then
                Dim found As Boolean = False
                For Each stats2 As s001display In stats001periods
                    ' A linear search over the rows built so far, so the grouping cost grows with
                    ' the product of row count and distinct hierarchies.
                    If stats2.prodh = stats1.prodh Then
                        found = True
                        stats2.netwr0 += stats1.netwr0
                        stats2.netwr1 += stats1.netwr1
                        stats2.netwr2 += stats1.netwr2
                        stats2.netwr3 += stats1.netwr3
                        stats2.netwr4 += stats1.netwr4
                        Exit For
                    End If
                Next
                If Not found Then
                    Dim stats3 As s001display = stats001periods.AddNew
                    stats3.ic.Copy(stats1)
                    stats3.text = stats1.prodhtext
                End If
            End If
        Next
        ' Sorting by prodhtext follows the text copied into each row, not the order in which
        ' hierarchies first appeared.
        stats001periods.Sort("prodhtext")
        stats002pc_changelevel += 1
    End Sub

End Class
