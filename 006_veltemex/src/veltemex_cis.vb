Imports System.Web
Imports NormeLor

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Opens a GUI session, displays the sales document through the /NVA03 transaction, finds the
    ''' row whose item number matches POSNR, opens that item's condition tab and copies its
    ''' KONDITIONEN table into order_conditions.conditions. The session is closed on every path
    ''' through the method.
    ''' </summary>
    Public Sub RequestOrderPositionConditions()
        sapgui = saplogon()

        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        ' Both keys are required; the session opened above is still closed before the early exit.
        If vbeln = "" OrElse posnr = "" Then QuitSapgui() : Exit Sub

        vbeln = PadZero(vbeln, 10)
        sapgui.Enter("/NVA03", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        ' The Enter call's result is tested only here. A false result raises the VA03_NOT_CALLABLE
        ' error and passes along the session's message text, which is read before the session is
        ' closed.
        If Not sapgui.Enter("", True, True, True) Then
            Dim msg$ = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("VA03_NOT_CALLABLE", msg)
        End If
        sapgui.Enter("", True, False, True)

        ' Scans at most 1000 table rows and stops at the first matching row because done is set.
        Dim pos% = 0
        Dim done As Boolean = False
        While Not done And pos < 1000
            Dim nr = sapgui.GetTableCell(pos, "VBAP-POSNR")
            ' CInt compares the numbers rather than the strings, so a cell of "000010" matches a
            ' POSNR of "10". Blank cells are skipped before the conversion is reached.
            If nr.Trim <> "" AndAlso posnr.Trim <> "" AndAlso CInt(nr) = CInt(posnr) Then
                done = True
                ' Double-clicking the matched row selects the item before the tab command runs.
                ' The tab therefore shows conditions for this item only.
                sapgui.DoubleClickTableCell(pos, "VBAP-POSNR")
                sapgui.Enter("=T\05", True, False, True)
                Dim fich As NormeLor.Folder = order_conditions.conditions
                ' TableToFolder fills the shared conditions folder in place. Callers reading
                ' order_conditions.conditions see this result.
                sapgui.TableToFolder(fich, "KONDITIONEN")
                ' Drops blank rows from the end only, stopping at the first row with text. For
                ' example, rows A, B, blank, blank become A, B, while a blank row between A and B
                ' is kept. An empty folder ends the loop at once.
                While fich.Count > 0 AndAlso CType(fich(fich.Count - 1), komv).vtext.Trim = ""
                    fich.RemoveAt(fich.Count - 1)
                End While
                ' Further filtering is applied only after the trailing blank rows are gone.
                AddonFilterConditions(fich)
            End If
            pos += 1
        End While
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Same flow as RequestOrderPositionConditions, but it uses /NVA13, raises VA13_NOT_CALLABLE
    ''' and fills inquiry_conditions.conditions.
    ''' </summary>
    Public Sub RequestInquiryPositionConditions()
        sapgui = saplogon()

        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        If vbeln = "" OrElse posnr = "" Then QuitSapgui() : Exit Sub

        vbeln = PadZero(vbeln, 10)
        sapgui.Enter("/NVA13", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim msg$ = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("VA13_NOT_CALLABLE", msg)
        End If
        sapgui.Enter("", True, False, True)

        Dim pos% = 0
        Dim done As Boolean = False
        While Not done And pos < 1000
            Dim nr = sapgui.GetTableCell(pos, "VBAP-POSNR")
            ' Numeric comparison, so leading zeros on either side do not prevent a match.
            If nr.Trim <> "" AndAlso posnr.Trim <> "" AndAlso CInt(nr) = CInt(posnr) Then
                done = True
                sapgui.DoubleClickTableCell(pos, "VBAP-POSNR")
                sapgui.Enter("=T\05", True, False, True)
                Dim fich As NormeLor.Folder = inquiry_conditions.conditions
                sapgui.TableToFolder(fich, "KONDITIONEN")
                ' Trims trailing rows whose vtext is blank, as in the order variant.
                While fich.Count > 0 AndAlso CType(fich(fich.Count - 1), komv).vtext.Trim = ""
                    fich.RemoveAt(fich.Count - 1)
                End While
                AddonFilterConditions(fich)
            End If
            pos += 1
        End While
        QuitSapgui()
    End Sub

    ''' <summary>
    ''' Same flow as the other two condition requests, but it uses /NVA23, raises VA23_NOT_CALLABLE
    ''' and fills offer_conditions.conditions.
    ''' </summary>
    Public Sub RequestOfferPositionConditions()
        sapgui = saplogon()

        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        If vbeln = "" OrElse posnr = "" Then QuitSapgui() : Exit Sub

        vbeln = PadZero(vbeln, 10)
        sapgui.Enter("/NVA23", True, False, False)
        sapgui.SetField("VBAK-VBELN", vbeln)
        If Not sapgui.Enter("", True, True, True) Then
            Dim msg$ = sapgui.MessageText
            QuitSapgui()
            ic.ErrorMessage("VA23_NOT_CALLABLE", msg)
        End If
        sapgui.Enter("", True, False, True)

        Dim pos% = 0
        Dim done As Boolean = False
        While Not done And pos < 1000
            Dim nr = sapgui.GetTableCell(pos, "VBAP-POSNR")
            ' Matches the item numerically and visits at most 1000 rows.
            If nr.Trim <> "" AndAlso posnr.Trim <> "" AndAlso CInt(nr) = CInt(posnr) Then
                done = True
                sapgui.DoubleClickTableCell(pos, "VBAP-POSNR")
                sapgui.Enter("=T\05", True, False, True)
                Dim fich As NormeLor.Folder = offer_conditions.conditions
                sapgui.TableToFolder(fich, "KONDITIONEN")
                ' Only trailing blank-text rows are removed.
                While fich.Count > 0 AndAlso CType(fich(fich.Count - 1), komv).vtext.Trim = ""
                    fich.RemoveAt(fich.Count - 1)
                End While
                AddonFilterConditions(fich)
            End If
            pos += 1
        End While
        QuitSapgui()
    End Sub

#Region "Order Position"
    ''' <summary>
    ''' Loads one order item into position_detail. It reads the item record and queues two RFC
    ''' requests and a schedule-line select. It then renders the document flow as an HTML table and
    ''' copies the delivered quantity. Finally it clears the dates of schedule lines with zero
    ''' bmeng.
    ''' </summary>
    Public Sub RequestOrderPosition()
        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        ' Nothing is read and the change level stays the same when either key is missing.
        If vbeln = "" OrElse posnr = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)

        ' The keys are set before RfcDatabaseRead, which reads the record identified by them.
        position_detail.vbeln = vbeln
        position_detail.posnr = posnr
        position_detail.ic.RfcDatabaseRead()

        ' Both folders are cleared so rows from an earlier item do not mix in. The input always
        ' holds two rows in order: document number, then item number.
        orderpos_detail_input.Clear()
        orderpos_detail_output.Clear()
        Dim r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = vbeln
        r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = posnr
        ic.RfcRequest("CIS.DELIVERED_QUANTITY", "S", orderpos_detail_input, orderpos_detail_output)

        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()
        Dim rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = vbeln
        rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = posnr
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output)

        ' Quotes inside the keys are doubled so they cannot end the string literals in the
        ' selection condition.
        position_detail.allvbep.RfcDatabaseSelect("VBELN = '" & position_detail.vbeln.Replace("'", "''") & "' AND POSNR = '" & position_detail.posnr.Replace("'", "''") & "'", 0)
        ' Both output folders and allvbep are read only after this call.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' docflow_html is rebuilt from scratch for every request.
        position_detail.docflow_html = "<table>"
        For Each line In orderpos_docflow_output
            ' Each line is a tab-separated record of at least eight fields: type, type text,
            ' document number, date, quantity, unit, and two unit fields.
            Dim f = line.content.Split(vbTab)
            Dim vbtyp$ = f(0)
            Dim typt$ = f(1)
            Dim vbeln2$ = f(2)
            Dim date1$ = f(3)
            Dim menge$ = f(4)
            Dim meins$ = f(5)
            ' Without a unit the quantity is blanked too, so the quantity cell shows nothing but
            ' the joining space.
            If meins = "" Then menge = ""
            Dim msehi$ = f(6)
            Dim mseh3$ = f(7)
            ' An empty mseh3 also blanks msehi. Otherwise a t006a record is read using mseh3 as
            ' its msehi key, and that record's mseh3 replaces the value shown.
            If mseh3 = "" Then
                msehi = ""
            Else
                Dim r2 As New t006a
                r2.msehi = mseh3
                r2.ic.DatabaseRead()
                mseh3 = r2.mseh3
            End If
            ' Every cell is HTML-encoded. Leading zeros are stripped from the document number, so
            ' "0000012345" is shown as "12345".
            position_detail.docflow_html &= "<tr><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(formatDate(date1)) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(typt) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(vbeln2.TrimStart("0"c)) & "</td><td style='padding-right:30px;text-align:right'>" & HttpUtility.HtmlEncode(menge & " " & meins) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(msehi & " " & mseh3) & "</td></tr>"
        Next
        position_detail.docflow_html &= "</table>"

        ' Each line overwrites delivered and delivered_unit, so if several lines come back the
        ' last one wins.
        For Each line In orderpos_detail_output
            Dim f = line.content.Split(vbTab)
            position_detail.delivered = f(0).Trim
            position_detail.delivered_unit = f(1).Trim
        Next

        ' Schedule lines with a bmeng of zero get their four dates set to null.
        For Each vbep As vbep In position_detail.allvbep
            If vbep.bmeng = 0 Then
                vbep.Slot.mbdat.SetNull()
                vbep.Slot.lddat.SetNull()
                vbep.Slot.wadat.SetNull()
                vbep.Slot.edatu.SetNull()
            End If
        Next
        ' Incremented last, after every position_detail field above has been filled.
        position_detail.position_detail_changelevel += 1
    End Sub
#End Region

#Region "Order Texts"
    ''' <summary>
    ''' Reads the header texts of a sales document through CIS.VBAK_TEXTS and builds an HTML block
    ''' in order_texts_html. The block is a table with one row per text, or an empty-text message if
    ''' no text has any lines.
    ''' </summary>
    Public Sub RequestOrderTexts()
        Dim vbeln$ = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)

        vbaktext_input.Clear()
        vbaktext_output.Clear()
        Dim r = CType(vbaktext_input.AddNew, simplestring)
        r.content = vbeln
        ' The output is a sequence of blocks. Each block starts with a tab-separated header whose
        ' first field is the number of content lines that follow and whose third field is the
        ' label.
        ic.RfcRequest("CIS.VBAK_TEXTS", "S", vbaktext_input, vbaktext_output, False)

        Dim X As New System.Text.StringBuilder
        X.Append("<div style='font-size:13px;'>")
        Dim nextlines% = 0, textcounter% = 0, counter% = 0
        For Each t As simplestring In vbaktext_output
            ' Inside a block, content lines are appended unchanged apart from turning P tags into
            ' DIVs. The row is closed when the count reaches zero. For example, a header of "2",
            ' then "a", then "b" gives one row holding a and b.
            If nextlines > 0 Then
                X.Append(t.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
                nextlines -= 1
                If nextlines = 0 Then
                    X.Append("</td></tr>")
                End If
                Continue For
            End If

            Dim f = t.content.Split(CChar(vbTab))
            nextlines = CInt(f(0))
            ' A header announcing zero or fewer lines adds no row and is not counted, so the
            ' following line is read as the next header.
            If nextlines <= 0 Then Continue For
            counter += 1
            ' The table opens only when the first non-empty text appears.
            If counter = 1 Then
                X.Append("<table class='showtextarea' style='width:100%; margin-right:20px;'>")
            End If
            X.Append("<tr style='padding-bottom:10px;'><td style='width:150px; vertical-align:top;'>" & HttpUtility.HtmlEncode(f(2)) & "</td><td>")
        Next
        ' With counter still zero, no table was opened, and the localized TEXTSTRING_TEXTE_LEER
        ' message is shown instead.
        If counter > 0 Then
            X.Append("</table>")
        Else
            X.Append("<div style='margin:0px 0px 0px 25px; font-style:italic; font-size:10pt;'>")
            X.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_LEER")))
            X.Append("</div>")
        End If

        X.Append("</div>")
        order_texts_html = X.ToString
        ' Incremented after order_texts_html holds the finished markup.
        order_texts_changelevel += 1
    End Sub
#End Region

    ''' <summary>
    ''' Sets ticket.key from TICKETKEY and copies the first ticket in myuser.tickets with that key.
    ''' If nothing matches, only the key is assigned here.
    ''' </summary>
    Public Sub RequestTicketdetails()
        Dim key$ = dictionary.GetItem("TICKETKEY")
        ticket.key = key
        For Each r As ticket In myuser.tickets
            If r.key = ticket.key Then ticket.ic.Copy(CType(r, Any)) : Exit For
        Next
        ' Incremented whether or not a match was found.
        ticketdetails_changelevel += 1
    End Sub

    ''' <summary>
    ''' Clearing myclist first stops details of the previously shown list from remaining after the
    ''' new id is read.
    ''' </summary>
    Public Sub RequestClistdetails()
        myclist.ic.Clear()
        myclist.id = dictionary.GetItem("CLISTID")
        myclist.read_details()
        clistdetails_changelevel += 1
    End Sub

    ''' <summary>
    ''' read_details runs before read_customerlist, on a freshly cleared myclist with the new id.
    ''' </summary>
    Public Sub RequestClistCustomerlist()
        myclist.ic.Clear()
        myclist.id = dictionary.GetItem("CLISTID")
        myclist.read_details()
        myclist.read_customerlist()
        clistcustomerlist_changelevel += 1
    End Sub

    ''' <summary>
    ''' Rebuilds mycustomers_all from mycustomers_all_start. With "*" every customer is kept;
    ''' otherwise only customers whose kunnr is contained in the list that read_clist returns are
    ''' kept.
    ''' </summary>
    Public Sub mycustomers_select_clist()
        If mycustomers_clist = "*" Then
            'All
            mycustomers_all.Clear()
            For Each r As mycustomer In CType(mycustomers_all_start, Folder)
                mycustomers_all.Add(CType(r, Any))
            Next
            ' After the full copy, add_new_client is called with kunnr.
            add_new_client(kunnr)
        Else
            'Only for the selected list
            Dim success As Boolean = False
            ' success is set by read_clist. The returned fich is used for filtering when success
            ' is true and is passed to new_client_list when it is false.
            Dim fich = myclistadmin.read_clist(mycustomers_clist, success)
            If success Then
                mycustomers_all.Clear()
                For Each r As mycustomer In CType(mycustomers_all_start, Folder)
                    If fich.Contains(r.kunnr) Then mycustomers_all.Add(CType(r, Any))
                Next
            Else
                ' On failure mycustomers_all is not cleared or refilled here.
                new_client_list(fich)
            End If
        End If
        ' Runs on every branch. mycustomers_sort is then emptied, so no earlier sort key stays
        ' attached to the rebuilt list.
        rebuild_mycustomers()
        mycustomers_sort = ""
    End Sub

    ''' <summary>
    ''' Delegates to myclist.
    ''' </summary>
    Public Sub sort_customerlist()
        myclist.sort_customerlist()
    End Sub

#Region "Inquiry Position"
    ''' <summary>
    ''' Same flow as RequestOrderPosition, and it fills the same position_detail and orderpos
    ''' folders.
    ''' </summary>
    Public Sub RequestInquiryPosition()
        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        ' Exits without reading anything or changing the change level.
        If vbeln = "" OrElse posnr = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)

        position_detail.vbeln = vbeln
        position_detail.posnr = posnr
        position_detail.ic.RfcDatabaseRead()

        orderpos_detail_input.Clear()
        orderpos_detail_output.Clear()
        Dim r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = vbeln
        r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = posnr
        ic.RfcRequest("CIS.DELIVERED_QUANTITY", "S", orderpos_detail_input, orderpos_detail_output)

        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()
        Dim rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = vbeln
        rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = posnr
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output)

        ' Quotes in the keys are doubled before they go into the selection condition.
        position_detail.allvbep.RfcDatabaseSelect("VBELN = '" & position_detail.vbeln.Replace("'", "''") & "' AND POSNR = '" & position_detail.posnr.Replace("'", "''") & "'", 0)
        ic.RfcExecuteDeferredCalls(rfcmessages)

        position_detail.docflow_html = "<table>"
        For Each line In orderpos_docflow_output
            Dim f = line.content.Split(vbTab)
            Dim vbtyp$ = f(0)
            Dim typt$ = f(1)
            Dim vbeln2$ = f(2)
            Dim date1$ = f(3)
            Dim menge$ = f(4)
            Dim meins$ = f(5)
            ' A missing unit blanks the quantity.
            If meins = "" Then menge = ""
            Dim msehi$ = f(6)
            Dim mseh3$ = f(7)
            If mseh3 = "" Then
                msehi = ""
            Else
                Dim r2 As New t006a
                r2.msehi = mseh3
                r2.ic.DatabaseRead()
                mseh3 = r2.mseh3
            End If
            ' Cells are HTML-encoded, and the document number loses its leading zeros.
            position_detail.docflow_html &= "<tr><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(formatDate(date1)) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(typt) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(vbeln2.TrimStart("0"c)) & "</td><td style='padding-right:30px;text-align:right'>" & HttpUtility.HtmlEncode(menge & " " & meins) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(msehi & " " & mseh3) & "</td></tr>"
        Next
        position_detail.docflow_html &= "</table>"

        ' The last line wins.
        For Each line In orderpos_detail_output
            Dim f = line.content.Split(vbTab)
            position_detail.delivered = f(0).Trim
            position_detail.delivered_unit = f(1).Trim
        Next

        For Each vbep As vbep In position_detail.allvbep
            If vbep.bmeng = 0 Then
                vbep.Slot.mbdat.SetNull()
                vbep.Slot.lddat.SetNull()
                vbep.Slot.wadat.SetNull()
                vbep.Slot.edatu.SetNull()
            End If
        Next
        ' Incremented after all fields are set.
        position_detail.position_detail_changelevel += 1
    End Sub
#End Region

#Region "Offer Position"
    ''' <summary>
    ''' Same flow as RequestOrderPosition, writing into the same position_detail and orderpos
    ''' folders.
    ''' </summary>
    Public Sub RequestOfferPosition()
        Dim vbeln = dictionary.GetItem("VBELN")
        Dim posnr = dictionary.GetItem("POSNR")
        If vbeln = "" OrElse posnr = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)

        position_detail.vbeln = vbeln
        position_detail.posnr = posnr
        position_detail.ic.RfcDatabaseRead()

        orderpos_detail_input.Clear()
        orderpos_detail_output.Clear()
        Dim r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = vbeln
        r = CType(orderpos_detail_input.AddNew, simplestring)
        r.content = posnr
        ic.RfcRequest("CIS.DELIVERED_QUANTITY", "S", orderpos_detail_input, orderpos_detail_output)

        orderpos_docflow_input.Clear()
        orderpos_docflow_output.Clear()
        Dim rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = vbeln
        rf = CType(orderpos_docflow_input.AddNew, simplestring)
        rf.content = posnr
        ic.RfcRequest("CIS.DOCUMENT_FLOW", "S", orderpos_docflow_input, orderpos_docflow_output)

        position_detail.allvbep.RfcDatabaseSelect("VBELN = '" & position_detail.vbeln.Replace("'", "''") & "' AND POSNR = '" & position_detail.posnr.Replace("'", "''") & "'", 0)
        ' The output folders are read only after this call.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        position_detail.docflow_html = "<table>"
        For Each line In orderpos_docflow_output
            Dim f = line.content.Split(vbTab)
            Dim vbtyp$ = f(0)
            Dim typt$ = f(1)
            Dim vbeln2$ = f(2)
            Dim date1$ = f(3)
            Dim menge$ = f(4)
            Dim meins$ = f(5)
            ' A missing unit blanks the quantity.
            If meins = "" Then menge = ""
            Dim msehi$ = f(6)
            Dim mseh3$ = f(7)
            If mseh3 = "" Then
                msehi = ""
            Else
                Dim r2 As New t006a
                r2.msehi = mseh3
                r2.ic.DatabaseRead()
                mseh3 = r2.mseh3
            End If
            position_detail.docflow_html &= "<tr><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(formatDate(date1)) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(typt) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(vbeln2.TrimStart("0"c)) & "</td><td style='padding-right:30px;text-align:right'>" & HttpUtility.HtmlEncode(menge & " " & meins) & "</td><td style='padding-right:30px'>" & HttpUtility.HtmlEncode(msehi & " " & mseh3) & "</td></tr>"
        Next
        position_detail.docflow_html &= "</table>"

        ' The last line's values are the ones kept.
        For Each line In orderpos_detail_output
            Dim f = line.content.Split(vbTab)
            position_detail.delivered = f(0).Trim
            position_detail.delivered_unit = f(1).Trim
        Next

        ' Dates are cleared on schedule lines whose bmeng is zero.
        For Each vbep As vbep In position_detail.allvbep
            If vbep.bmeng = 0 Then
                vbep.Slot.mbdat.SetNull()
                vbep.Slot.lddat.SetNull()
                vbep.Slot.wadat.SetNull()
                vbep.Slot.edatu.SetNull()
            End If
        Next
        position_detail.position_detail_changelevel += 1
    End Sub
#End Region

#Region "Offer Texts"
    ''' <summary>
    ''' Same text rendering as RequestOrderTexts, sharing vbaktext_input and vbaktext_output but
    ''' writing offer_texts_html.
    ''' </summary>
    Public Sub RequestOfferTexts()
        Dim vbeln$ = dictionary.GetItem("VBELN")
        If vbeln = "" Then Exit Sub
        vbeln = PadZero(vbeln, 10)

        vbaktext_input.Clear()
        vbaktext_output.Clear()
        Dim r = CType(vbaktext_input.AddNew, simplestring)
        r.content = vbeln
        ic.RfcRequest("CIS.VBAK_TEXTS", "S", vbaktext_input, vbaktext_output, False)

        Dim X As New System.Text.StringBuilder
        X.Append("<div style='font-size:13px;'>")
        Dim nextlines% = 0, textcounter% = 0, counter% = 0
        For Each t As simplestring In vbaktext_output
            If nextlines > 0 Then
                X.Append(t.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
                nextlines -= 1
                If nextlines = 0 Then
                    X.Append("</td></tr>")
                End If
                Continue For
            End If

            Dim f = t.content.Split(CChar(vbTab))
            nextlines = CInt(f(0))
            ' Headers with a non-positive count add no row.
            If nextlines <= 0 Then Continue For
            counter += 1
            If counter = 1 Then
                X.Append("<table class='showtextarea' style='width:100%; margin-right:20px;'>")
            End If
            X.Append("<tr style='padding-bottom:10px;'><td style='width:150px; vertical-align:top;'>" & HttpUtility.HtmlEncode(f(2)) & "</td><td>")
        Next
        ' The table is closed if one was opened; otherwise the empty-text message is emitted.
        If counter > 0 Then
            X.Append("</table>")
        Else
            X.Append("<div style='margin:0px 0px 0px 25px; font-style:italic; font-size:10pt;'>")
            X.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_LEER")))
            X.Append("</div>")
        End If

        X.Append("</div>")
        offer_texts_html = X.ToString
        ' Incremented after offer_texts_html holds the finished markup.
        offer_texts_changelevel += 1
    End Sub
#End Region

End Class
