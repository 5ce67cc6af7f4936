' Loads, filters and formats one customer's data for a customer information view: visits, account
' balances and open items, a basic report, map and roundtrip address lists, and an HTML details
' panel with a revenue diagram. Each read_* method compares kunnr with its own last-loaded
' customer field and returns early on a match. Otherwise it clears that field, issues its database
' selects or RFC requests, and runs ic.RfcExecuteDeferredCalls before reading results. Only then
' does it store kunnr and set a loaded flag. Layout strings tested through check_layout_part
' decide which account selects run, and the map methods rebuild pipe-separated address strings and
' raise a change counter each time.
Imports System
Imports System.Collections
Imports System.Drawing
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Web
Imports System.Threading.Thread
Imports NormeLor

Imports guinet
Imports SAPFEWSELib


Partial Public Class veltemex
    Inherits S10_veltemex

    Public Sub sort_contracts()
        contracts.sort(contracts_sort)
    End Sub

    Public Sub sort_consignments()
        consignments.sort(consignments_sort)
    End Sub

    ''' <summary>
    ''' If the customer is unchanged, nothing is reloaded; a pending selected_visit_id is only
    ''' turned into its index within allvisits. Otherwise contacts and master data are read, every
    ''' filter is reset, and select_visits refills allvisits.
    ''' </summary>
    Public Sub read_visits_data()

        visits_ktaar = ""
        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        ' Cleared first, so it stays empty when the id matches no visit or when the data has to be
        ' reloaded.
        selected_visit_number = ""
        If kunnr = kunnr_visits Then
            If (selected_visit_id <> "") Then
                Dim nummer = 0
                For Each v As customervisit In allvisits
                    ' Leading zeros are ignored on both sides, so "0000012345" matches "12345".
                    ' The id is consumed on a match, and the index is stored as a string, such as
                    ' "2" for the third visit.
                    If v.visitid.TrimStart("0") = selected_visit_id.TrimStart("0") Then
                        selected_visit_number = nummer.ToString()
                        selected_visit_id = ""
                        Exit Sub
                    End If
                    nummer = nummer + 1
                Next
            End If
            Exit Sub
        End If
        read_contacts()

        ' "*" in the partner, employee and creator filters means no restriction in select_visits.
        visits_pernr = "*"
        visits_parnr = "*"
        visits_ernam = "*"
        ' kunnr_visits stays empty until select_visits has run and is only set to kunnr
        ' afterwards.
        kunnr_visits = ""
        sapkna1.read_sapdata_immediate(kunnr)
        select_visits()
        kunnr_visits = kunnr

        visits_loaded = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' Rebuilds allvisits from allvisitsdb. A visit must be recent and match the partner and
    ''' employee filters through the vpersons rows whose vbeln equals its visitid. The group,
    ''' status, type and creator filters after that can only drop a visit, never add one.
    ''' </summary>
    Public Sub select_visits()

        ' With visits_years = 2, only visits dated on or after the same day two years before today
        ' pass.
        Dim myyear As Date = System.DateTime.Today.AddYears(-visits_years)
        Me.allvisits.Clear()
        For Each visit As customervisit In Me.allvisitsdb
            Dim select_visit As Boolean = False
            If visit.vdate >= myyear Then
                ' A filter set to "*" counts as already met, so only the non-wildcard criteria are
                ' searched for. Both must end up true, and they may be met by different person
                ' rows of the same visit.
                Dim parnr As Boolean = (Me.visits_parnr = "*")
                Dim pernr As Boolean = (Me.visits_pernr = "*")
                If parnr And pernr Then
                    select_visit = True
                Else
                    For Each person As vperson In Me.vpersons
                        If (visit.visitid = person.vbeln) Then
                            If Not parnr AndAlso person.parvw = "AP" AndAlso person.kunde = visits_parnr Then
                                parnr = True
                            End If
                            ' Partner role "AP" is compared with visits_parnr, while the employee
                            ' role code comes from the dictionary entry PARVW_ZM.
                            If Not pernr AndAlso person.parvw = dictionary.GetItem("PARVW_ZM") AndAlso person.kunde = visits_pernr Then
                                pernr = True
                            End If
                            If parnr And pernr Then
                                select_visit = True
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If
            ' An empty string disables the group, status and type filters, whereas the creator
            ' filter below uses "*" for that.
            If visits_ktagr <> "" Then
                If visit.ktagr <> visits_ktagr Then
                    select_visit = False
                End If
            End If
            If visits_ktast <> "" Then
                If visit.ktast <> visits_ktast Then
                    select_visit = False
                End If
            End If
            If visits_ktaer <> "" Then
                If visit.ktaer <> visits_ktaer Then
                    select_visit = False
                End If
            End If
            If visits_ernam <> "*" Then
                If visit.ernam <> visits_ernam Then
                    select_visit = False
                End If
            End If
            If select_visit Then
                Me.allvisits.Add(visit)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds company code and special G/L indicator conditions, then selects balances and open
    ''' items for the customer if the account layout shows them. It then filters the open items into
    ''' openitems2 with a net total, as read_open_items does.
    ''' </summary>
    Public Sub read_faktura_data()

        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        If kunnr = kunnr_faktura Then
            Exit Sub
        End If
        sapkna1.init_read_sapdata(kunnr, True)
        Dim bukrsstring As String = ""
        Dim bukrstext As String = ""
        ' The company code list comes from the user configuration if set, otherwise from the
        ' dictionary entry BUKRS. Entries are comma-separated, and a leading "-" excludes that
        ' code.
        If myuser.mycisconfig.openitembukrslist <> "" Then
            bukrstext = myuser.mycisconfig.openitembukrslist
        Else
            bukrstext = dictionary.GetItem("BUKRS")
        End If
        Dim lines() As String = bukrstext.Split(",")
        For Each line As String In lines
            line = line.Trim

            ' Blank and "*" entries are skipped. "1000, 2000" gives " AND ( BUKRS EQ '1000' OR
            ' BUKRS EQ '2000' ) ", and "-3000" gives " AND ( BUKRS NE '3000' ) ". Single quotes
            ' are doubled inside values.
            If line <> "" And line <> "*" Then
                If line.Substring(0, 1) = "-" Then
                    If bukrsstring <> "" Then
                        bukrsstring &= " AND "
                    Else
                        bukrsstring &= " AND ( "
                    End If

                    bukrsstring &= "BUKRS NE '" & line.Substring(1).Replace("'", "''") & "'"
                Else
                    If bukrsstring <> "" Then
                        bukrsstring &= " OR "
                    Else
                        bukrsstring &= " AND ( "
                    End If

                    bukrsstring &= "BUKRS EQ '" & line.Replace("'", "''") & "'"
                End If
            End If
        Next
        ' The closing parenthesis is added only when an opening one was written, so a list of only
        ' blanks or "*" adds no company code condition.
        If bukrsstring <> "" Then
            bukrsstring &= " ) "
        End If

        Dim umskzstring1 As String = ""
        ' An empty setting selects only items with no special G/L indicator, and "*" drops the
        ' indicator condition entirely. A list such as "A,W" gives " AND ( umskz EQ SPACE OR ( umskz
        ' EQ 'A' OR umskz EQ 'W' ) ) ".
        Dim umskztext As String = myuser.mycisconfig.openitemumskzlist
        If umskztext <> "" Then
            If umskztext = "*" Then
                umskzstring1 = ""
            Else
                Dim lines2() As String = umskztext.Split(",")
                For Each line As String In lines2
                    line = line.Trim

                    If line <> "" Then
                        ' An entry "-A" becomes "umskz NE 'A'". Exclusions join with AND and
                        ' inclusions with OR, in list order.
                        If line.Substring(0, 1) = "-" Then
                            If umskzstring1 <> "" Then
                                umskzstring1 &= " AND "

                            End If

                            umskzstring1 &= "umskz NE '" & line.Substring(1).Replace("'", "''") & "'"
                        Else
                            If umskzstring1 <> "" Then
                                umskzstring1 &= " OR "
                            End If
                            umskzstring1 &= "umskz EQ '" & line.Replace("'", "''") & "'"
                        End If
                    End If
                Next
                umskzstring1 = " AND ( umskz EQ SPACE OR ( " & umskzstring1 & " ) ) "
            End If
        Else
            umskzstring1 = " AND umskz EQ SPACE "
        End If


        ' The three lists are cleared before the layout checks, so a part the layout hides ends up
        ' empty rather than holding the previous customer's rows.
        allknc1.Clear()
        openitems1.Clear()
        openitems2.Clear()
        ' With the current year Y, the condition is GJAHR GT 'Y-10', which keeps the ten fiscal
        ' years Y-9 through Y.
        Dim year As String = (Date.Today.Year - 10).ToString
        If check_layout_part("account", "balances") Then
            allknc1.RfcDatabaseSelect("KUNNR = '" & If(kunnr, "").Replace("'", "''") & "'" & bukrsstring & "AND GJAHR GT '" & year & "'", 0, True, "")
        End If
        If check_layout_part("account", "openitems") Then
            ' Open items are those whose clearing date AUGDT is still the initial value
            ' '00000000'.
            openitems1.RfcDatabaseSelect("KUNNR = '" & If(kunnr, "").Replace("'", "''") & "'" & bukrsstring & umskzstring1 & "AND  AUGDT = '00000000'", 0, True, "")
        End If
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' kunnr_faktura stays empty until everything below has run.
        kunnr_faktura = ""
        sapkna1.read_sapdata(kunnr)
        Dim tot As Decimal = 0
        openitems2.Clear()
        For Each bsid_ As bsid In openitems1
            ' And binds tighter than Or, so the test reads (duedays > 0 And duedays >=
            ' openitems_selection) Or openitems_selection = -1. A setting of -1 keeps every item,
            ' 0 keeps any overdue item, and 30 keeps items 30 or more days overdue.
            If bsid_.duedays > 0 And bsid_.duedays >= openitems_selection Or openitems_selection = -1 Then
                openitems2.Add(bsid_)
                ' Credit items ("H") are made negative and coloured red, so tot is the net
                ' balance. The sign is flipped only when positive, and because the change is made
                ' on the objects in openitems1, filtering again keeps them negative.
                If bsid_.shkzg = "H" Then
                    If bsid_.dmbtr > 0 Then
                        bsid_.dmbtr = -bsid_.dmbtr
                    End If
                    bsid_.Slot.dmbtr.Color = RGB(200, 0, 0)
                    bsid_.Slot.bslttext.Color = RGB(200, 0, 0)
                End If
                tot = tot + bsid_.dmbtr
            End If
        Next

        openitems2_total = tot
        sort_openitems2()
        ' Balance rows are ordered by fiscal year.
        allknc1.Sort("gjahr")

        kunnr_faktura = kunnr
        faktura_loaded = True

        Exit Sub
    End Sub

    ''' <summary>
    ''' Recomputes openitems2 and openitems2_total from the already loaded openitems1 with the
    ''' current openitems_selection, using the same rules as read_faktura_data but without querying
    ''' anything.
    ''' </summary>
    Public Sub read_open_items()

        openitems2.Clear()
        Dim tot As Decimal = 0
        openitems2.Clear()
        For Each bsid_ As bsid In openitems1
            If bsid_.duedays > 0 And bsid_.duedays >= openitems_selection Or openitems_selection = -1 Then
                openitems2.Add(bsid_)
                If bsid_.shkzg = "H" Then
                    If bsid_.dmbtr > 0 Then
                        bsid_.dmbtr = -bsid_.dmbtr
                    End If
                    bsid_.Slot.bslttext.Color = RGB(200, 0, 0)
                    bsid_.Slot.dmbtr.Color = RGB(200, 0, 0)
                End If
                tot = tot + bsid_.dmbtr
            End If
        Next
        openitems2_total = tot
        sort_openitems2()
    End Sub


    Public Sub sort_openitems2()
        openitems2.Sort(openitems2_sort)
    End Sub

    ''' <summary>
    ''' Runs a report named by reportcond_default, whose comma-separated entries are the report name
    ''' and then the selection field names for customer, sales organisation and distribution
    ''' channel. For "R,A,B,C", report R is requested with A = kunnr, B = VKORG and C = VTWKU. With
    ''' fewer than four entries no request is made, but the rest still runs.
    ''' </summary>
    Public Sub read_basic_data()

        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End If
        If kunnr = kunnr_basic Then
            Exit Sub
        End If
        kunnr_basic = ""
        sapkna1.init_read_sapdata(kunnr, True)
        report_input_basic.Clear()
        report_output_basic.Clear()
        Dim reportcond_defaults() As String = reportcond_default.Split(",")
        If Not reportcond_defaults.Length < 4 Then
            add_report_selection(report_input_basic, reportcond_defaults(1).Trim(), kunnr, "", "I", "")
            add_report_selection(report_input_basic, reportcond_defaults(2).Trim(), dictionary.GetItem("VKORG"), dictionary.GetItem("VKORG"), "I", "")
            add_report_selection(report_input_basic, reportcond_defaults(3).Trim(), dictionary.GetItem("VTWKU"), dictionary.GetItem("VTWKU"), "I", "")
            ic.RfcRequest(reportcond_defaults(0).Trim(), "R", report_input_basic, report_output_basic, True, "")
        End If

        ic.RfcExecuteDeferredCalls(rfcmessages)

        kunnr_basic = ""
        sapkna1.read_sapdata(kunnr)
        kunnr_basic = kunnr
        basic_loaded = True

        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps a page name to its configured layout string. "overview" also accepts parts listed in
    ''' the customerinfo object layout, and any unknown page name gives False.
    ''' </summary>
    Public Function check_layout_part(page As String, part As String) As Boolean
        Select Case page
            Case "tiles"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_tiles, part)

            Case "customers"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_customers, part)

            Case "overview"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_overview, part) OrElse check_layout_part_direct(myuser.mycisconfig.layout_object_customerinfo, part)

            Case "account"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_account, part)

            Case "product"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_product, part)

            Case "pdf"
                Return check_layout_part_direct(myuser.mycisconfig.layout_page_pdf, part)

        End Select

        Return False
    End Function

    ''' <summary>
    ''' An empty layout shows every part. Otherwise the first entry equal to part or "-" &amp; part
    ''' decides, and failing that, a "*" entry anywhere shows it. With "*,-balances", balances gives
    ''' False and openitems gives True; with "balances,-balances" the result is True. Entries are
    ''' trimmed, and the comparison is case-sensitive.
    ''' </summary>
    Public Function check_layout_part_direct(pagelayout As String, part As String) As Boolean
        If pagelayout = "" Then
            Return True
        End If
        Dim lines() As String = pagelayout.Split(",")
        For Each line As String In lines
            If line.Trim = part Then
                Return True
            End If
            If line.Trim = "-" & part Then
                Return False
            End If
        Next
        For Each line As String In lines
            If line.Trim = "*" Then
                Return True
            End If
        Next
        Return False

    End Function

    Public Sub RequestMyCustomersGoogleMap()
        Dim addresses As String = ""
        ' Splitting an empty string yields one empty element, which is replaced by kunnr's numbers
        ' below.
        Dim theseKunnrs() As String = Me.mycustomers_googlemap.Split("|")
        If Me.mycustomers_googlemap = "" Then
            If Me.kunnr = "" Then
                Me.mycustomers_googlemap_addresses = " ;" & mycompany.strasse & "," & Me.mycompany.ort
                Me.mycustomers_googlemap_changelevel = Me.mycustomers_googlemap_changelevel + 1
                Exit Sub
            Else
                theseKunnrs = Me.kunnr.Split("|")
            End If
        End If
        If theseKunnrs.Length > 8 Then
            ' Index 7 is the upper bound, so the first eight numbers are kept and the rest are
            ' dropped.
            ReDim Preserve theseKunnrs(7)
            ic.InfoMessage("INFO_GOOGLEMAP_MAXEXC", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

        End If
        For Each mycustomer As mycustomer In mycustomers_all
            For Each thiskunnr As String In theseKunnrs
                If mycustomer.kunnr = thiskunnr Then
                    If addresses <> "" Then
                        addresses = addresses & "|"
                    End If
                    ' The number is shown without leading zeros, so "0000012345" appears as
                    ' "12345".
                    addresses = addresses & mycustomer.name1 & " " & mycustomer.kunnr.TrimStart("0") & "@@@" & mycustomer.stras & ", " & mycustomer.pstlz & " " & mycustomer.ort01 & ", " & mycustomer.land1text
                End If
            Next
        Next
        Me.mycustomers_googlemap_addresses = addresses
        Me.mycustomers_googlemap_changelevel = Me.mycustomers_googlemap_changelevel + 1
        Exit Sub
    End Sub

    ''' <summary>
    ''' The action parameter picks the source: "search" uses mydebitors, "mycustomers" uses
    ''' mycustomers, and "myvisits" uses the customers in mycustomers_all that have a visit in
    ''' myvisits. Any other value leaves the address string and counter unchanged. No eight-entry
    ''' limit is applied here.
    ''' </summary>
    Public Sub synchronize_MyCustomersGoogleMap()

        Dim p As String = ic.ActionParameter()
        Dim addresses As String = ""

        Select Case p
            Case "search"
                For Each sdcustview As sdcustview In mydebitors
                    If addresses <> "" Then
                        addresses = addresses & "|"
                    End If
                    addresses = addresses & sdcustview.name & " " & sdcustview.kunnr.TrimStart("0") & "@@@" & sdcustview.street & ", " & sdcustview.pcode & " " & sdcustview.city & ", " & sdcustview.country
                Next
                Me.mycustomers_googlemap_addresses = addresses
                Me.mycustomers_googlemap_changelevel = Me.mycustomers_googlemap_changelevel + 1
                Exit Sub
            Case "mycustomers"
                For Each mycustomer As mycustomer In mycustomers
                    If addresses <> "" Then
                        addresses = addresses & "|"
                    End If
                    addresses = addresses & mycustomer.name1 & " " & mycustomer.kunnr.TrimStart("0") & "@@@" & mycustomer.stras & ", " & mycustomer.pstlz & " " & mycustomer.ort01 & ", " & mycustomer.land1text
                Next
                Me.mycustomers_googlemap_addresses = addresses
                Me.mycustomers_googlemap_changelevel = Me.mycustomers_googlemap_changelevel + 1
                Exit Sub
            Case "myvisits"
                Dim kunnrs As New ArrayList
                ' The kunnrs list ensures a customer with several visits is listed only once, in
                ' mycustomers_all order.
                For Each mycustomer As mycustomer In mycustomers_all
                    For Each visit As customervisit In Me.myvisits
                        If mycustomer.kunnr = visit.kunnr Then
                            If Not kunnrs.Contains(visit.kunnr) Then
                                kunnrs.Add(visit.kunnr)
                                If addresses <> "" Then
                                    addresses = addresses & "|"
                                End If
                                addresses = addresses & mycustomer.name1 & " " & mycustomer.kunnr.TrimStart("0") & "@@@" & mycustomer.stras & ", " & mycustomer.pstlz & " " & mycustomer.ort01 & ", " & mycustomer.land1text
                            End If
                        End If
                    Next
                Next
                Me.mycustomers_googlemap_addresses = addresses
                Me.mycustomers_googlemap_changelevel = Me.mycustomers_googlemap_changelevel + 1
                Exit Sub
        End Select
        Exit Sub
    End Sub

    Public Sub change_roundtripmode()

    End Sub

    ''' <summary>
    ''' Selects customers the same way as RequestMyCustomersGoogleMap. The start point is then set
    ''' by mycustomers_roundtripmode: "" uses the sales office address from an RFC, "F" uses the
    ''' company address, and "S" clears it. Entries take the form "name;street,postcode city,country
    ''' code", using land1 rather than the country text.
    ''' </summary>
    Public Sub RequestMyCustomersGoogleRoundtrip()
        Dim addresses As String = ""
        Dim theseKunnrs() As String = Me.mycustomers_googlemap.Split("|")
        If Me.mycustomers_googlemap = "" Then
            If Me.kunnr = "" Then
                addresses = " ;" & mycompany.strasse & "," & Me.mycompany.ort
                mycustomers_roundtrip_addresses = addresses
                Me.mycustomers_roundtrip_changelevel = Me.mycustomers_roundtrip_changelevel + 1
                Exit Sub
            Else
                theseKunnrs = Me.kunnr.Split("|")
            End If
        End If
        If theseKunnrs.Length > 8 Then
            ReDim Preserve theseKunnrs(7)
            ic.InfoMessage("INFO_GOOGLEMAP_MAXEXC", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

        End If
        ' Any other mode leaves the previous start fields as they are.
        Select Case Me.mycustomers_roundtripmode
            Case ""

                Dim vkbur As String = dictionary.GetItem("VKBUR")
                If vkbur = "" Then
                    ic.ErrorMessage("ERROR_VKBUR_MISSING", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
                rfc_input.Clear()
                rfc_output.Clear()
                With CType(rfc_input.AddNew, simplestring)
                    .content = vkbur
                End With
                ' Each response row is tab-separated, and fields 1, 2, 3 plus 4, and 7 give city,
                ' postcode, street and country, so a row needs at least eight fields. With several
                ' rows the last one wins, and with none the old values remain.
                ic.RfcRequest("CIS.VKBUR_GET_ADDRESS2", "S", rfc_input, rfc_output, True, "get_sales_office_from_vkbur")
                ic.RfcExecuteDeferredCalls(rfcmessages)

                Dim lines() As String
                For Each line As simplestring In rfc_output
                    lines = line.content.Split(vbTab)
                    Me.mycustomers_roundtrip_startcity = lines(1).Trim
                    Me.mycustomers_roundtrip_startplz = lines(2).Trim
                    Me.mycustomers_roundtrip_startstreet = lines(3).Trim & " " & lines(4).Trim
                    Me.mycustomers_roundtrip_startcountry = lines(7).Trim
                Next
            Case "F"
                Me.mycustomers_roundtrip_startcountry = mycompany.land
                Me.mycustomers_roundtrip_startplz = ""
                Me.mycustomers_roundtrip_startcity = mycompany.ort
                Me.mycustomers_roundtrip_startstreet = mycompany.strasse
            Case "S"
                Me.mycustomers_roundtrip_startcountry = ""
                Me.mycustomers_roundtrip_startplz = ""
                Me.mycustomers_roundtrip_startcity = ""
                Me.mycustomers_roundtrip_startstreet = ""
        End Select
        For Each mycustomer As mycustomer In mycustomers_all
            For Each thiskunnr As String In theseKunnrs
                If mycustomer.kunnr = thiskunnr Then
                    If addresses <> "" Then
                        addresses = addresses & "|"
                    End If
                    addresses = addresses & mycustomer.name1 & ";" & mycustomer.stras & "," & mycustomer.pstlz & " " & mycustomer.ort01 & "," & mycustomer.land1
                End If
            Next
        Next
        Me.mycustomers_roundtrip_addresses = addresses
        Me.mycustomers_roundtrip_changelevel = Me.mycustomers_roundtrip_changelevel + 1
        Exit Sub
    End Sub

    ''' <summary>
    ''' The customer number comes from the dictionary entry MYCUSTOMERSKUNNR and is passed through
    ''' PadZero with length 10 before the panel is built.
    ''' </summary>
    Public Sub RequestMycustomersDetails()

        Dim this_kunnr As String = dictionary.GetItem("MYCUSTOMERSKUNNR")
        this_kunnr = PadZero(this_kunnr, 10)
        mycustomer_details = customer_minidetails_html(this_kunnr)

        Me.mycustomer_details_changelevel = Me.mycustomer_details_changelevel + 1
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads master data at once, then builds a two-cell table. The left cell holds the
    ''' HTML-encoded name, address, country text from the t005 record linked to land1, and phone.
    ''' The right cell holds the revenue diagram markup, inserted without encoding.
    ''' </summary>
    Public Function customer_minidetails_html(mykunnr As String) As String
        Dim myresult As New StringBuilder

        sapkna1.read_sapdata_immediate(mykunnr)

        myresult.Append("<div style='margin:6px;font-size:13px;width:550px;  background-color:#f0f0f0; -moz-border-radius:6px; -webkit-border-radius:6px; border-radius:6px;'>")

        myresult.Append("<table style='width:100%;' ><tr><td style='width:300px; vertical-align:top;  padding:10px; '>")

        myresult.Append(HttpUtility.HtmlEncode(sapkna1.name1) & "<br>")
        myresult.Append(HttpUtility.HtmlEncode(sapkna1.name2) & "<br><br>")
        myresult.Append(HttpUtility.HtmlEncode(sapkna1.stras) & "<br>")
        myresult.Append(HttpUtility.HtmlEncode(sapkna1.pstlz) & "&nbsp;" & HttpUtility.HtmlEncode(sapkna1.ort01) & "<br>")
        myresult.Append(HttpUtility.HtmlEncode(CType(sapkna1.Slot.land1.Link, t005).landx) & "<br><br>")
        myresult.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TELEFON", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) & " " & sapkna1.telf1_out) & "<br>")

        myresult.Append("</td><td style='vertical-align:top;  text-align:right; padding:10px; '>")

        myresult.Append(CustomerRevenueMiniDiagram(mykunnr, True))


        myresult.Append("</td></tr></table></div>")

        Return myresult.ToString()
    End Function

    ''' <summary>
    ''' Prepare, execute and Final must run in this order on the shared stats001_input and
    ''' stats001_output folders, which each call overwrites.
    ''' </summary>
    Public Function CustomerRevenueMiniDiagram(mykunnr As String, Optional roundcorners As Boolean = True) As String

        CustomerRevenueMiniDiagramPrepare(stats001_input, stats001_output, mykunnr, roundcorners)
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Return CustomerRevenueMiniDiagramFinal(stats001_input, stats001_output, mykunnr, roundcorners)
    End Function

    ''' <summary>
    ''' Fills eight positional string inputs in a fixed order: sales organisations, channels and
    ''' divisions (configured lists or single dictionary values), then customer, start date, factor,
    ''' an empty entry and the VISS001 value.
    ''' </summary>
    Public Sub CustomerRevenueMiniDiagramPrepare(rfc_input As NormeLor.Folder, rfc_output As NormeLor.Folder, mykunnr As String, Optional roundcorners As Boolean = True)
        rfc_input.Clear()
        rfc_output.Clear()
        With CType(rfc_input.AddNew, simplestring)
            If Me.myuser.mycisconfig.salesvkorglist <> "" Then
                .content = myuser.mycisconfig.salesvkorglist
            Else
                .content = dictionary.GetItem("VKORG")
            End If
        End With
        With CType(rfc_input.AddNew, simplestring)
            If Me.myuser.mycisconfig.salesvtweglist <> "" Then
                .content = myuser.mycisconfig.salesvtweglist
            Else
                .content = dictionary.GetItem("VTWEG")
            End If
        End With
        With CType(rfc_input.AddNew, simplestring)
            If Me.myuser.mycisconfig.salesspartlist <> "" Then
                .content = myuser.mycisconfig.salesspartlist
            Else
                .content = dictionary.GetItem("SPART")
            End If
        End With
        With CType(rfc_input.AddNew, simplestring)
            .content = mykunnr
        End With
        ' Goes back snnn_years - 1 years from January 1 of the current year, so 3 covers the
        ' current year and the two before it, and 1 starts at this year's January 1. The value
        ' must convert with CInt.
        Dim datum As Date = New Date(Date.Today.Year, 1, 1)
        datum = datum.AddYears(1 - CInt(Me.myuser.mycisconfig.snnn_years))
        With CType(rfc_input.AddNew, simplestring)
            .content = datum.ToString("yyyyMMdd")
        End With
        With CType(rfc_input.AddNew, simplestring)
            .content = myuser.mycisconfig.snnn_factor
        End With
        With CType(rfc_input.AddNew, simplestring)
            .content = ""
        End With
        With CType(rfc_input.AddNew, simplestring)
            .content = dictionary.GetItem("VISS001")
        End With
        ' When MySales(addon) returns True, the request goes to "CISADDON." followed by addon
        ' instead of CIS.STATS001.
        Dim rfcname As String = "CIS.STATS001"
        Dim addon As String = ""
        If MySales(addon) Then
            rfcname = "CISADDON." & addon
        End If
        ' The request is only issued here, and rfc_output holds results only after
        ' ic.RfcExecuteDeferredCalls, which CustomerRevenueMiniDiagram calls.
        ic.RfcRequest(rfcname, "S", rfc_input, rfc_output, True, "CustomerRevenueMiniDiagram")

    End Sub

End Class
