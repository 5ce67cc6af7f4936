' Loads one sales document header into this object's fields and builds the derived display values.
' The order, inquiry and offer readers each follow the same path. They take VBELN from the shared
' veltemex dictionary and fill rfc_salesorder.statusinfo with item rows. They then run
' rfc_orderdetails and copy its business and header rows into the fields. The contract reader
' fills the items only and derives missing quantities. build_texts_html uses the vbeln and doctype
' that the readers leave behind. The remaining build_ methods copy addon strings, buttons and the
' shared mys10cis instance from veltemex.
Imports NormeLor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Public Class vbak
    Inherits S10_vbak

    ''' <summary>
    ''' Hands the whole load to ic.RfcDatabaseRead, always with the same fixed arguments.
    ''' </summary>
    Public Sub DatabaseRead_vbak()
        ' Code to load the object from database
        ic.RfcDatabaseRead(True, False, "")
    End Sub


    ''' <summary>
    ''' doctype is set before the VBELN check, so it changes even when the method exits early
    ''' without reading anything.
    ''' </summary>
    Public Sub read_order_details()
        doctype = "order"
        ' Code to load the object from database
        If veltemex.dictionary.ContainsKey("VBELN") = False Then
            Exit Sub
        End If
        vbeln = veltemex.dictionary.GetItem("VBELN")
        rfc_salesorder.salesdocument = vbeln
        ' A non-empty return is treated as error text and passed to ErrorMessage under the
        ' connection-error key.
        Dim errtext As String = rfc_salesorder.ic.RfcExecute(True)
        If errtext <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        ' Rows with a non-empty rea_for_re get the rgb_pos_cancelled background on the material,
        ' short text and requested quantity cells; other cells keep their colour.
        For Each status As bapisdstat In rfc_salesorder.statusinfo
            If status.rea_for_re <> "" Then
                status.Slot.materialnumber.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.short_text.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.req_qty.BackgroundColor = veltemex.rgb_pos_cancelled
            End If

        Next
        ' The reset comes before the inputs are set because sales_documents is appended to with
        ' AddNew below.
        Slot.rfc_orderdetails.SetNull()
        ' Both view flags are set to X; the only outputs read below are the business rows and the
        ' header rows.
        rfc_orderdetails.i_bapi_view.business = "X"
        rfc_orderdetails.i_bapi_view.header = "X"
        rfc_orderdetails.i_memory_read = "A"
        Dim slvbeln As sales_key = rfc_orderdetails.sales_documents.AddNew
        slvbeln.vbeln = rfc_salesorder.salesdocument
        Dim errtext2 As String = rfc_orderdetails.ic.RfcExecute(True)
        If errtext2 <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext2, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        ' With several business rows, the fields end up holding the last row's values; with none,
        ' they keep their old values.
        For Each sl As bapisdbusi In rfc_orderdetails.order_business_out
            incoterms = sl.incoterms1
            incoterms_text = sl.incoterms2
            vsart = sl.deliv_type
            ' A null price date becomes an empty string instead of being passed to formatDate.
            If sl.Slot.price_date.IsNull Then
                prsdt = ""
            Else
                prsdt = mys10cis.formatDate(sl.price_date)
            End If
            zterm = sl.pmnttrms
            bstnk = sl.purch_no_c
        Next
        For Each sl As bapisdhd In rfc_orderdetails.order_headers_out
            augru = sl.ord_reason
            ' The comparison ignores case, so both x and X give the TEXTSTRING_YES text; any other
            ' value, including empty, gives TEXTSTRING_NO. req_date_h is formatted the same way in
            ' both branches.
            If sl.compl_dlv.ToLower = "x" Then
                comp_dlv = ic.MessageText("TEXTSTRING_YES", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            Else
                comp_dlv = ic.MessageText("TEXTSTRING_NO", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            End If
            If sl.Slot.ch_on.IsNull Then
                ch_on = ""
            Else
                ch_on = mys10cis.formatDate(sl.ch_on)
            End If
            vsbed = sl.ship_cond
            ' ihrez and ref_1 both receive the same source value.
            ihrez = sl.ref_1
            ref_1 = sl.ref_1
            bname = sl.orderer_na
            bsark = sl.po_method
            auart = sl.doc_type
            ' change_allowed is X when auartva02list_default contains the document type, and N
            ' otherwise.
            If veltemex.mys10cis.myuser.mycisconfig.auartva02list_default.Contains(auart) Then
                change_allowed = "X"
            Else
                change_allowed = "N"
            End If
            If sl.Slot.war_date.IsNull Then
                gwldt = ""
            Else
                gwldt = mys10cis.formatDate(sl.war_date)
            End If
        Next
        ' Raised once per completed read; the early exit leaves it unchanged.
        changelevel = changelevel + 1
    End Sub

    ''' <summary>
    ''' Items come from a CIS.INQUIRY_POSITIONS request whose tab-separated lines are parsed into
    ''' statusinfo, rather than from executing rfc_salesorder. The header part matches the order
    ''' reader and also sets awahr, bnddt_month_text and islead.
    ''' </summary>
    Public Sub read_inquiry_details()
        doctype = "inquiry"

        ' Code to load the object from database
        If veltemex.dictionary.ContainsKey("VBELN") = False Then
            Exit Sub
        End If
        vbeln = veltemex.dictionary.GetItem("VBELN")
        rfc_salesorder.salesdocument = vbeln
        ' These lists are cleared because rows are appended below; without the clear, a second
        ' read would repeat the items.
        rfc_salesorder.statusinfo.Clear()
        rfc_input.Clear()
        rfc_output.Clear()
        Dim heading As simplestring
        ' The single input line carries only the document number.
        heading = rfc_input.AddNew
        heading.content = vbeln


        ic.RfcRequest("CIS.INQUIRY_POSITIONS", "S", rfc_input, rfc_output, True, "")

        ' rfc_output is read only after this call; messages collect in rfcmessages rather than
        ' going through the errtext check used for the header call.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        For Each result As simplestring In rfc_output
            ' Each line needs at least twelve tab-separated fields, and fewer raise an index
            ' error. In order, they are vbeln, posnr, matnr, arktx, kwmeng, cum_cf_qty, vrkme,
            ' netpr, netwr, waerk, abgru and rawawahr.
            Dim arr() As String = result.content.Split(vbTab)

            ' This local shadows the vbeln field inside the loop, so the field itself is not
            ' changed here.
            Dim vbeln As String = arr(0).Trim
            Dim posnr As String = arr(1).Trim
            Dim matnr As String = arr(2).Trim
            Dim arktx As String = arr(3).Trim

            ' The numeric columns are parsed with veltemex.decparse.
            Dim kwmeng As Decimal = veltemex.decparse(arr(4).Trim)
            Dim cum_cf_qty As Decimal = veltemex.decparse(arr(5).Trim)
            Dim vrkme As String = arr(6).Trim
            Dim netpr As Decimal = veltemex.decparse(arr(7).Trim)
            Dim netwr As Decimal = veltemex.decparse(arr(8).Trim)
            Dim waerk As String = arr(9).Trim
            Dim abgru As String = arr(10).Trim
            Dim rawawahr As String = arr(11).Trim
            Dim sl As bapisdstat = rfc_salesorder.statusinfo.AddNew
            sl.itm_number = posnr
            sl.material = matnr
            sl.short_text = arktx
            sl.req_qty = kwmeng
            sl.cum_cf_qty = cum_cf_qty
            sl.sales_unit = vrkme
            sl.net_price = netpr
            sl.net_value = netwr
            sl.curr_iso = waerk
            sl.rea_for_re = abgru
            ' Leading zeros are stripped, and a percent sign is added only if something remains:
            ' 050 becomes 50%, while 000 or an empty value stays empty.
            sl.awahr = rawawahr.TrimStart("0")
            If sl.awahr <> "" Then
                sl.awahr = sl.awahr & "%"
            End If
        Next
        ' The marking runs after parsing, so the abgru values just read decide which rows are
        ' coloured.
        For Each status As bapisdstat In rfc_salesorder.statusinfo
            If status.rea_for_re <> "" Then
                status.Slot.materialnumber.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.short_text.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.req_qty.BackgroundColor = veltemex.rgb_pos_cancelled
            End If

        Next
        Slot.rfc_orderdetails.SetNull()
        rfc_orderdetails.i_bapi_view.business = "X"
        rfc_orderdetails.i_bapi_view.header = "X"
        rfc_orderdetails.i_memory_read = "A"
        Dim slvbeln As sales_key = rfc_orderdetails.sales_documents.AddNew
        slvbeln.vbeln = rfc_salesorder.salesdocument
        Dim errtext2 As String = rfc_orderdetails.ic.RfcExecute(True)
        If errtext2 <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext2, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        For Each sl As bapisdbusi In rfc_orderdetails.order_business_out
            incoterms = sl.incoterms1
            incoterms_text = sl.incoterms2
            vsart = sl.deliv_type
            If sl.Slot.price_date.IsNull Then
                prsdt = ""
            Else
                prsdt = mys10cis.formatDate(sl.price_date)
            End If
            zterm = sl.pmnttrms
            bstnk = sl.purch_no_c
        Next
        For Each sl As bapisdhd In rfc_orderdetails.order_headers_out
            augru = sl.ord_reason
            If sl.compl_dlv.ToLower = "x" Then
                comp_dlv = ic.MessageText("TEXTSTRING_YES", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            Else
                comp_dlv = ic.MessageText("TEXTSTRING_NO", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            End If
            If sl.Slot.ch_on.IsNull Then
                ch_on = ""
            Else
                ch_on = mys10cis.formatDate(sl.ch_on)
            End If
            vsbed = sl.ship_cond
            ihrez = sl.ref_1
            ref_1 = sl.ref_1
            bname = sl.orderer_na
            bsark = sl.po_method
            auart = sl.doc_type
            ' awahr is replaced by the header's ord_probab; build_awahr_out formats it for
            ' display.
            awahr = sl.ord_probab
            ' Inquiries check auartva12list_default instead of the order list.
            If veltemex.mys10cis.myuser.mycisconfig.auartva12list_default.Contains(auart) Then
                change_allowed = "X"
            Else
                change_allowed = "N"
            End If
            If sl.Slot.war_date.IsNull Then
                gwldt = ""
            Else
                gwldt = mys10cis.formatDate(sl.war_date)
            End If
            If sl.Slot.qt_valid_t.IsNull Then
                bnddt_month_text = ""
            Else
                ' For example, a validity date in month 3 gives MonthName(3), a space and the
                ' year.
                bnddt_month_text = veltemex.mys10cis.MonthName(sl.qt_valid_t.Month) & " " & sl.qt_valid_t.Year.ToString
            End If
        Next
        ' The setting is a comma-separated list whose entries are compared without trimming, so it
        ' must be written without spaces. auart here is the type from the last header row.
        Dim leadinquirytypes() As String = veltemex.dictionary.GetItem("CONFIG_LEADS_INQUIRYTYPE").Split(",")
        If leadinquirytypes.Contains(auart) Then
            islead = "X"
        Else
            islead = "N"
        End If
        changelevel = changelevel + 1

    End Sub


    ''' <summary>
    ''' Builds texts_html from the CIS.VBAK_TEXTS reply, a stream of header lines each followed by
    ''' content lines. A header's first tab field gives how many content lines follow, its second
    ''' gives the class suffix and its third gives the label. For example, the header 2, T1, Note in
    ''' an order opens a div of class config-order-text-display-t1 labelled Note, takes the next two
    ''' lines as content and then closes both divs.
    ''' </summary>
    Public Sub build_texts_html()
        ' Code to load the object from database
        rfc_input.Clear()
        rfc_output.Clear()
        Dim heading As simplestring
        heading = rfc_input.AddNew
        heading.content = vbeln

        ' rfc_output is read directly after this request, with no RfcExecuteDeferredCalls in
        ' between.
        ic.RfcRequest("CIS.VBAK_TEXTS", "S", rfc_input, rfc_output, False, "")


        Dim sb_html As New Text.StringBuilder
        Dim countindent As Integer = 0
        Dim countlines_openbracket As Integer = 0
        Dim lastclass As String = ""
        For Each result As simplestring In rfc_output
            ' While countindent is positive the line is content: paragraph tags become divs with a
            ' bottom margin, and an empty paragraph gets a line break so it still takes up space.
            ' Content is appended without encoding, so its markup passes through.
            If countindent > 0 Then
                If result.content.Trim = "<P></P>" Then
                    sb_html.Append(result.content.Replace("<P>", "<DIV style='margin-bottom:5px;'> <br> ").Replace("</P>", "</DIV>"))
                End If
                If result.content.Trim <> "<P></P>" Then
                    sb_html.Append(result.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
                End If
                countindent = countindent - 1
                If countindent = 0 Then
                    sb_html.Append("</div></div>")
                End If
            Else
                Dim arr() As String = result.content.Split(vbTab)
                ' A header with a count of 0 adds nothing, and the next line is read as a header
                ' again. A non-numeric first field fails the implicit conversion to Integer.
                countindent = arr(0)
                If countindent > 0 Then
                    countlines_openbracket = countlines_openbracket + 1
                    ' The fieldset opens only with the first header that has a positive count and
                    ' closes once after the loop, so all text blocks share it.
                    If countlines_openbracket = 1 Then
                        sb_html.Append("<fieldset class='fieldset_details' style='width: 830px; margin-left: 30px; display:flex; flex-wrap: wrap; '>")
                    End If
                    Dim class_name As String = "config-" & doctype & "-text-display-" & arr(1).Trim.ToLower
                    sb_html.Append("<div class='" & System.Web.HttpUtility.HtmlEncode(class_name) & "' style='padding-bottom:10px; padding:5px;'>")
                    sb_html.Append("<div class='label' style='width: 820px;'> " & System.Web.HttpUtility.HtmlEncode(arr(2)) & "</div><div>")
                End If
            End If
        Next
        ' When no header had a positive count, texts_html ends up empty.
        If countlines_openbracket > 0 Then
            sb_html.Append("</fieldset>")
        End If
        texts_html = sb_html.ToString
    End Sub

    ''' <summary>
    ''' Follows the same path as the order reader. It differs in checking auartva22list_default and
    ''' in also filling bnddt with the formatted qt_valid_t.
    ''' </summary>
    Public Sub read_offer_details()
        doctype = "offer"

        ' Code to load the object from database
        If veltemex.dictionary.ContainsKey("VBELN") = False Then
            Exit Sub
        End If
        vbeln = veltemex.dictionary.GetItem("VBELN")
        rfc_salesorder.salesdocument = vbeln
        Dim errtext As String = rfc_salesorder.ic.RfcExecute(True)
        If errtext <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        For Each status As bapisdstat In rfc_salesorder.statusinfo
            If status.rea_for_re <> "" Then
                status.Slot.materialnumber.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.short_text.BackgroundColor = veltemex.rgb_pos_cancelled
                status.Slot.req_qty.BackgroundColor = veltemex.rgb_pos_cancelled
            End If
        Next
        Slot.rfc_orderdetails.SetNull()
        rfc_orderdetails.i_bapi_view.business = "X"
        rfc_orderdetails.i_bapi_view.header = "X"
        rfc_orderdetails.i_memory_read = "A"
        Dim slvbeln As sales_key = rfc_orderdetails.sales_documents.AddNew
        slvbeln.vbeln = rfc_salesorder.salesdocument
        Dim errtext2 As String = rfc_orderdetails.ic.RfcExecute(True)
        If errtext2 <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext2, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        For Each sl As bapisdbusi In rfc_orderdetails.order_business_out
            incoterms = sl.incoterms1
            incoterms_text = sl.incoterms2
            vsart = sl.deliv_type
            If sl.Slot.price_date.IsNull Then
                prsdt = ""
            Else
                prsdt = mys10cis.formatDate(sl.price_date)
            End If
            zterm = sl.pmnttrms
            bstnk = sl.purch_no_c
        Next
        For Each sl As bapisdhd In rfc_orderdetails.order_headers_out
            augru = sl.ord_reason
            If sl.compl_dlv.ToLower = "x" Then
                comp_dlv = ic.MessageText("TEXTSTRING_YES", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            Else
                comp_dlv = ic.MessageText("TEXTSTRING_NO", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                req_date_h = mys10cis.formatDate(sl.req_date_h)
            End If
            If sl.Slot.ch_on.IsNull Then
                ch_on = ""
            Else
                ch_on = mys10cis.formatDate(sl.ch_on)
            End If
            vsbed = sl.ship_cond
            ihrez = sl.ref_1
            ref_1 = sl.ref_1
            bname = sl.orderer_na
            bsark = sl.po_method
            auart = sl.doc_type
            If veltemex.mys10cis.myuser.mycisconfig.auartva22list_default.Contains(auart) Then
                change_allowed = "X"
            Else
                change_allowed = "N"
            End If
            If sl.Slot.war_date.IsNull Then
                gwldt = ""
            Else
                gwldt = mys10cis.formatDate(sl.war_date)
            End If
            If sl.Slot.qt_valid_t.IsNull Then
                bnddt = ""
            Else
                bnddt = mys10cis.formatDate(sl.qt_valid_t)
            End If
        Next
        changelevel = changelevel + 1

    End Sub
    ''' <summary>
    ''' Trims awahr, strips its leading zeros and appends a percent sign: 030 gives 30%, and 0 or a
    ''' blank value gives an empty string.
    ''' </summary>
    Public Sub build_awahr_out()
        If awahr.Trim.TrimStart("0") = "" Then
            awahr_out = ""
        Else
            awahr_out = awahr.Trim.TrimStart("0") & "%"
        End If

    End Sub
    ''' <summary>
    ''' Produces bezei-&gt;auart entries, sorted by description and joined with a pipe. For example,
    ''' codes A and B with descriptions Beta and Alpha give Alpha-&gt;B|Beta-&gt;A. An empty setting
    ''' gives an empty dropdown.
    ''' </summary>
    Public Sub build_dropdown_ordertype()
        Dim myvakt As New tvakt
        Dim auartli_raw As String = veltemex.dictionary.GetItem("AUARTVA01LIST2").Trim
        If auartli_raw = "" Then
            dropdown_ordertype = ""
            Exit Sub
        End If
        Dim auartli() As String = auartli_raw.Split(",")
        Dim entr As New List(Of String)
        For Each a As String In auartli
            ' One tvakt instance is reused for every code, so bezei is whatever the latest
            ' DatabaseRead left in it.
            myvakt.auart = a
            myvakt.ic.DatabaseRead(True)
            entr.Add(myvakt.bezei & "->" & myvakt.auart)
        Next
        entr.Sort()
        dropdown_ordertype = String.Join("|", entr.ToArray)
    End Sub

    Public Sub build_mys10cis()
        ' The readers format dates and check change lists through this instance.
        mys10cis = veltemex.mys10cis
    End Sub

    ''' <summary>
    ''' Reads only the items; doctype and the header fields are left untouched.
    ''' </summary>
    Public Sub read_contract_details()
        Dim s As veltemex = ic.ParentApplication
        ' Code to load the object from database
        If veltemex.dictionary.ContainsKey("VBELN") = False Then
            Exit Sub
        End If
        vbeln = veltemex.dictionary.GetItem("VBELN")
        rfc_salesorder.salesdocument = vbeln
        Dim errtext As String = rfc_salesorder.ic.RfcExecute(True)
        If errtext <> "" Then
            ic.ErrorMessage("SAP_CONNECTION_ERROR", errtext, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        For Each status As bapisdstat In rfc_salesorder.statusinfo
            ' Derives a missing quantity only when both price and value are positive, which also
            ' rules out division by zero.
            If status.req_qty = 0 And status.net_price > 0 And status.net_value > 0 Then
                status.req_qty = status.net_value / status.net_price
                ' Rounds down to one decimal place: value 100 and price 30 give 3.333, and
                ' Floor(33.33) / 10 gives 3.3.
                status.req_qty = Math.Floor(status.req_qty * 10) / 10
            End If
        Next
        changelevel = changelevel + 1
    End Sub

    ''' <summary>
    ''' Each builder stores the string returned for its fixed key in the field whose name is that
    ''' key in lower case.
    ''' </summary>
    Public Sub build_OrderAddon1()
        orderaddon1 = veltemex.RequestAddonString("OrderAddon1")
    End Sub

    Public Sub build_OrderAddon2()
        orderaddon2 = veltemex.RequestAddonString("OrderAddon2")
    End Sub

    Public Sub build_OrderAddon3()
        orderaddon3 = veltemex.RequestAddonString("OrderAddon3")
    End Sub

    Public Sub build_InquiryAddon1()
        inquiryaddon1 = veltemex.RequestAddonString("InquiryAddon1")
    End Sub

    Public Sub build_InquiryAddon2()
        inquiryaddon2 = veltemex.RequestAddonString("InquiryAddon2")
    End Sub

    Public Sub build_InquiryAddon3()
        inquiryaddon3 = veltemex.RequestAddonString("InquiryAddon3")
    End Sub

    Public Sub build_OfferAddon1()
        offeraddon1 = veltemex.RequestAddonString("OfferAddon1")
    End Sub

    Public Sub build_OfferAddon2()
        offeraddon2 = veltemex.RequestAddonString("OfferAddon2")
    End Sub

    Public Sub build_OfferAddon3()
        offeraddon3 = veltemex.RequestAddonString("OfferAddon3")
    End Sub

    ''' <summary>
    ''' The button builders follow the same pattern but use RequestAddonButtons.
    ''' </summary>
    Public Sub build_OrderButtons1()
        orderbuttons1 = veltemex.RequestAddonButtons("OrderButtons1")
    End Sub

    Public Sub build_OrderButtons2()
        orderbuttons2 = veltemex.RequestAddonButtons("OrderButtons2")
    End Sub

    Public Sub build_InquiryButtons1()
        inquirybuttons1 = veltemex.RequestAddonButtons("InquiryButtons1")
    End Sub

    Public Sub build_InquiryButtons2()
        inquirybuttons2 = veltemex.RequestAddonButtons("InquiryButtons2")
    End Sub

    Public Sub build_OfferButtons1()
        offerbuttons1 = veltemex.RequestAddonButtons("OfferButtons1")
    End Sub

    Public Sub build_OfferButtons2()
        offerbuttons2 = veltemex.RequestAddonButtons("OfferButtons2")
    End Sub


End Class
