' Loads a campaign's header and its customer-list results through RFC calls and turns them into
' lists and HTML fragments for display, download and printing. read_details fills the header
' fields. read_results fills allcustomerlist and clakunnr, which display_customers,
' dowload_customers, build_clistpercentage and build_classification_total_html then read, so it
' must run before them. build_myiclass creates myiclass from the class, klart and kunnr, and the
' classification and save methods that use myiclass need it to have run first. rfc_input and
' rfc_output are shared buffers, so each RFC method clears them before it fills its own input.
Imports System.Text
Imports System.Web

Public Class campaign
    Inherits S10_campaign

    ''' <summary>
    ''' Maps a key of atnam, a tab and atwrt to the customer numbers that the results returned for
    ''' that value. The SortedList keeps keys in order, so all values of one attribute sit next to
    ''' each other. The lists are not de-duplicated here; the totals apply Distinct where they need
    ''' it.
    ''' </summary>
    Public clakunnr As New SortedList(Of String, List(Of String))


    ''' <summary>
    ''' Hands the edited dropdown values to myiclass, replacing what it held, and lets it prepare
    ''' the save. Does nothing while kunnr or clint is empty.
    ''' </summary>
    Public Sub prepare_save_values()

        If kunnr = "" OrElse clint = "" Then Exit Sub

        myiclass.values.Clear()
        For Each av As dropdownitem In classification_values
            myiclass.values.Add(av)
        Next

        myiclass.prepare_save_values()


    End Sub

    ''' <summary>
    ''' Sends clint as the only input. Each output row must carry at least eight tab-separated
    ''' fields; if several rows come back, the last one's values remain.
    ''' </summary>
    Public Sub read_details()

        rfc_input.Clear()
        rfc_output.Clear()
        Dim value As simplestring
        value = rfc_input.AddNew
        value.content = clint
        ic.RfcRequest("CIS.CAMPAIGN_READ_DETAIL", "S", rfc_input, rfc_output, False)
        For Each value In rfc_output
            Dim split As String() = value.content.Split(vbTab)
            clint = split(0).Trim
            klart = split(1).Trim
            [class] = split(2).Trim
            statu = split(3).Trim
            klagr = split(4).Trim
            vondt = parseDate(split(5).Trim())
            bisdt = parseDate(split(6).Trim())
            kschl = split(7).Trim()
        Next

        ' kunnr comes from the dictionary entry, not from the RFC output.
        kunnr = veltemex.dictionary.GetItem("KUNNR")

    End Sub

    ''' <summary>
    ''' Resets every result list and counter before the clistid check, so an empty clistid leaves
    ''' empty lists and zero counts rather than stale data.
    ''' </summary>
    Public Sub read_results()

        Dim value As simplestring

        allcustomerlist.Clear()
        campaigncustomerlist.Clear()
        clakunnr.Clear()
        clistcount = 0
        clistcompleted = 0

        Dim alluserkunnr As New List(Of String)

        If clistid = "" Then Exit Sub

        Dim isdirect As Boolean = False
        Dim isempty As Boolean = False

        mys10cis.myclistadmin.validate_clist(clistid, isdirect, False, isempty)

        rfc_input.Clear()
        rfc_output.Clear()
        value = rfc_input.AddNew
        value.content = clint
        value = rfc_input.AddNew
        value.content = [class]
        value = rfc_input.AddNew
        value.content = klart
        value = rfc_input.AddNew
        value.content = clistid
        value = rfc_input.AddNew
        ' Inputs are positional: clint, class, klart, clistid, upper-case language and the status
        ' attribute name. When the mycustomers option is on, an "X" flag follows, then one entry
        ' per customer number.
        value.content = NormeLor.Any.UserSession.Language.ToUpper
        value = rfc_input.AddNew
        value.content = mys10cis.myuser.mycisconfig.campaigns_charstatus
        If mys10cis.myuser.mycisconfig.campaigns_mycustomers = True Then
            value = rfc_input.AddNew
            value.content = "X"
            mys10cis.build_mycustomers_all()
            For Each cust As mycustomer In mys10cis.mycustomers_all
                value = rfc_input.AddNew
                value.content = cust.kunnr
            Next
        End If


        ic.RfcRequest("CIS.CAMPAIGN_READ_RESULTS", "S", rfc_input, rfc_output, False)

        For Each value In rfc_output

            Dim vsplit As String() = value.content.Split(vbTab)

            Dim ztype As String = vsplit(0).Trim

            ' The first field tags the row: "1" carries the list count and title, "2" one
            ' customer's address data, and "3" one attribute value held by one customer.
            Select Case ztype

                Case "1"

                    clistcount = CType(decparse(vsplit(1)), Integer)
                    clisttitle = vsplit(2).Trim

                Case "2"

                    Dim cust As customermini = allcustomerlist.AddNew()
                    cust.kunnr = vsplit(1).Trim
                    cust.name1 = vsplit(2).Trim
                    cust.name2 = vsplit(3).Trim
                    cust.ort01 = vsplit(4).Trim
                    cust.pstlz = vsplit(5).Trim
                    cust.land1 = vsplit(6).Trim

                Case "3"

                    Dim atnam As String = vsplit(1).Trim
                    Dim atwrt As String = vsplit(2).Trim
                    Dim zkunnr As String = vsplit(3).Trim

                    Dim key As String

                    ' A value of "0" on a long-text attribute is dropped, so it appears in no
                    ' count or key.
                    If atwrt = "0" AndAlso myiclass.is_attr_longtext(atnam) Then Continue For

                    key = atnam & vbTab & atwrt
                    If clakunnr.ContainsKey(key) = False Then
                        clakunnr.Add(key, New List(Of String))
                    End If
                    clakunnr(key).Add(zkunnr)

            End Select

        Next

        ' Completed customers are those holding value "1" on the configured status attribute.
        ' Example: status attribute STATUS with three type-3 rows for STATUS and 1 gives
        ' clistcompleted = 3.
        Dim completedkey As String = mys10cis.myuser.mycisconfig.campaigns_charstatus & vbTab & "1"
        If clakunnr.ContainsKey(completedkey) Then
            clistcompleted = clakunnr(completedkey).Count
        End If

        ' Both the display and the download walk this list, so their output follows this name and
        ' city order.
        allcustomerlist.Sort("NAME1,ORT01")

    End Sub

    ''' <summary>
    ''' Clears the result first, so an unknown key leaves an empty list. Matching customers keep the
    ''' sorted order of allcustomerlist.
    ''' </summary>
    Public Sub display_customers(atnam As String, atwrt As String)

        Dim key As String
        Dim list As List(Of String)

        campaigncustomerlist.Clear()
        key = atnam & vbTab & atwrt
        If clakunnr.ContainsKey(key) = False Then Exit Sub
        list = clakunnr(key)
        For Each cust As customermini In allcustomerlist
            If list.Contains(cust.kunnr) = True Then
                campaigncustomerlist.Add(cust)
            End If
        Next

        mys10cis.campaigncustomerlist_sort = "name1"

    End Sub

    ''' <summary>
    ''' Writes a tab-separated text file with one line per customer that holds the given value, then
    ''' opens it in a client window. An unknown key produces no file and no window.
    ''' </summary>
    Public Sub dowload_customers(atnam As String, atwrt As String)

        Dim key As String

        key = atnam & vbTab & atwrt
        If clakunnr.ContainsKey(key) = False Then Exit Sub

        Dim csv As New StringBuilder()
        Dim list As List(Of String)
        list = clakunnr(key)
        For Each cust As customermini In allcustomerlist

            If list.Contains(cust.kunnr) = True Then

                ' Me.kunnr is reassigned for each matching customer and, after the loop, holds the
                ' last one that matched.
                Me.kunnr = cust.kunnr
                Dim values As String = myiclass.ascii_values
                ' Line breaks inside the classification values become spaces so each customer
                ' stays on a single line of the file.
                values = values.Replace(vbCr, " ").Replace(vbLf, " ")
                csv.AppendLine(cust.kunnr & vbTab & cust.name1 & vbTab & cust.pstlz & vbTab & cust.ort01 & vbTab & cust.land1 & vbTab & values)

            End If

        Next

        ' The tick count keeps names distinct between downloads of the same class.
        Dim myfilename As String = "customerlist" & "." & Me.class & "." & DateTime.Now.Ticks.ToString() & ".txt"
        Dim mytempfile As String = ic.Session.TempPath & "\" & myfilename
        Dim mylocfile As String = ic.Session.RootPath & "\" & mytempfile

        My.Computer.FileSystem.WriteAllText(mylocfile, csv.ToString(), False)

        ic.OpenWindow(ic.Session.ClientUrl & "/" & mytempfile, myfilename)

    End Sub

    ''' <summary>
    ''' The later check wins. A campaign starting tomorrow gets the future icon even if bisdt is
    ''' already past; the active icon remains only when vondt &lt;= today &lt;= bisdt.
    ''' </summary>
    Public Sub build_icon()

        Dim imgfile As String = "campaign_active.png"

        If Me.bisdt < Date.Today Then imgfile = "campaign_inactive.png"
        If Me.vondt > Date.Today Then imgfile = "campaign_future.png"

        Me.icon = "<img src='../../../icons/" & imgfile & "' style='height:14px; width:14px;'>"

    End Sub

    Public Sub build_classification_html()

        If myiclass.html_values.Trim = "" Then
            Me.classification_html = "<div style='margin-left:10px;'>" & ic.MessageText("TEXT_NO_VALUES") & "</div>"
        Else
            Me.classification_html = "<div style='margin-left:10px;'>" & myiclass.html_values & "</div>"
        End If

    End Sub

    ''' <summary>
    ''' Reads class texts as header rows followed by content rows. A header's first field N says how
    ''' many following rows hold its text, and its third field is the label. Example: "2", tab,
    ''' anything, tab, "Note" opens a table row labelled Note, and the next two rows are appended as
    ''' its body, after which the row closes. Headers with N = 0 add nothing.
    ''' </summary>
    Public Sub build_longtext_html()

        Me.longtext_html = ""

        rfc_input.Clear()
        rfc_output.Clear()

        Dim value, xvalue As simplestring

        value = rfc_input.AddNew
        value.content = klart

        value = rfc_input.AddNew
        value.content = [class]

        ic.RfcRequest("CIS.CLASS_TEXTS", "S", rfc_input, rfc_output, False)

        Dim sb As New StringBuilder
        sb.Append("<div style='font-size:13px;'>")

        Dim line As Integer = 0
        Dim count As Integer = 0
        Dim textline As String = ""

        For Each xvalue In rfc_output
            If line > 0 Then
                ' Content rows go in without HTML encoding, with P tags turned into spaced DIVs;
                ' only the label is encoded.
                sb.Append(xvalue.content.Replace("<P>", "<DIV style='margin-bottom:5px;'>").Replace("</P>", "</DIV>"))
                line -= 1
                If line = 0 Then
                    sb.Append("</td></tr>")
                End If
            Else
                Dim split As String() = xvalue.content.Split(vbTab)
                line = split(0)
                If line > 0 Then
                    count += 1
                    If count = 1 Then
                        sb.Append("<table class='showtextarea' style='width:90%;'>")
                    End If
                    sb.Append("<tr style='padding-bottom:10px;'><td style='width:150px; vertical-align:top;'>" & HttpUtility.HtmlEncode(split(2)) & "</td><td>")
                End If
            End If

        Next

        ' With no non-empty text, a "no text" message replaces the table.
        If count > 0 Then
            sb.Append("</table>")
        Else
            sb.Append("<div style='margin:4px 0px 0px 20px; font-style:italic; font-size:10pt;'>")
            sb.Append(HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_TEXTE_LEER")))
            sb.Append("</div>")
        End If

        Me.longtext_html = sb.ToString

    End Sub



    ''' <summary>
    ''' Must run after kunnr and class are set, because objek and the long-text key are built from
    ''' them. objek is the customer number brought to 10 characters by PadZero and PadRight,
    ''' followed by the class. The text key keeps ".&amp;ATNAM." literally between class and
    ''' customer number.
    ''' </summary>
    Public Sub build_myiclass()

        myiclass = New iclass
        myiclass.class = Me.class
        myiclass.klart = Me.klart
        myiclass.objek = PadZero(kunnr, 10).PadRight(10) & Me.class
        myiclass.atkla_longtext = mys10cis.myuser.mycisconfig.campaigns_longtext
        myiclass.textid_longtext = mys10cis.myuser.mycisconfig.campaigns_textid
        myiclass.textkey_longtext = Me.class & ".&ATNAM." & PadZero(kunnr, 10)
        myiclass.language_longtext = mys10cis.myuser.mycisconfig.campaigns_language
        myiclass.allattributes = True

        ' *** get attributelist 
        Dim atnamlist As New List(Of String)
        For Each attr As iclassattr In myiclass.mymeta.attributes
            atnamlist.Add(attr.atnam)
        Next
        ' Every attribute of the class metadata is listed, comma-joined.
        myiclass.atnamlist = String.Join(",", atnamlist.ToArray)

    End Sub
    Public Sub build_classification_input_html()

        Me.classification_input_html = myiclass.html_input_values

    End Sub

    Public Sub build_classification_print_html()

        Me.classification_print_html = myiclass.html_print_values

    End Sub
    ''' <summary>
    ''' Clears the list first, so with an empty kunnr or clint it stays empty and the input HTML is
    ''' left unchanged.
    ''' </summary>
    Public Sub build_classification_values()

        classification_values.Clear()
        If kunnr = "" OrElse clint = "" Then Exit Sub
        Me.classification_input_html = myiclass.html_input_values
        For Each av As dropdownitem In myiclass.values
            classification_values.Add(av)
        Next

    End Sub

    Public Sub build_clistpercentage()

        If clistcount = 0 Then
            clistpercentage = ""
        Else
            ' Math.Round rounds halves to even: 5 of 8 gives 62.5 and shows 62%, while 3 of 8
            ' gives 37.5 and shows 38%. A zero count yields an empty string instead of a division
            ' by zero.
            clistpercentage = Math.Round(clistcompleted * 100 / clistcount) & "%"
        End If

    End Sub

    ''' <summary>
    ''' Builds, per attribute, a summary row followed by one clickable row per value, each with a
    ''' customer count and a share of clistcount.
    ''' </summary>
    Public Sub build_classification_total_html()

        Dim sb As New Text.StringBuilder
        Dim cnt2 As Integer = 0

        sb.Append("<table>")
        For Each attr As iclassattr In myiclass.attributes
            Dim kunnrcnt As Integer = 0
            ' The trailing tab stops attribute COLOR from also matching keys of COLOR2.
            Dim key As String = attr.atnam & vbTab
            Dim list As New List(Of String)

            ' read distinct customer and then percentage for ATNAM
            For Each tkey As String In clakunnr.Keys
                If tkey.StartsWith(key) Then
                    list.AddRange(clakunnr(tkey))
                End If
            Next
            ' Distinct counts a customer once even if it holds several values. Example: 8
            ' customers, 3 with RED and 2 with BLUE, one of them in both, gives 4, or 50%.
            kunnrcnt = list.Distinct().Count
            Dim perc As Integer
            If clistcount = 0 Then
                perc = 0
            Else
                perc = Math.Round(kunnrcnt * 100 / clistcount)
            End If
            sb.Append("<tr  style='margin-top:10px;'>")
            sb.Append("<td class='label' style='width:300px; padding: 12px 0px 4px 0px'>" & HttpUtility.HtmlEncode(attr.atbez) & "</td>")
            sb.Append("<td class='label' style='width:100px; text-align:right;  padding: 12px 0px 4px 0px'>" & kunnrcnt.ToString() & "</td>")
            sb.Append("<td class='label' style='width:100px; text-align:right;  padding: 12px 0px 4px 0px'>" & perc.ToString() & "%</td>")
            sb.Append("<td></td>")
            sb.Append("</tr>")

            For Each tkey As String In clakunnr.Keys
                If tkey.StartsWith(key) Then
                    ' cnt2 keeps counting across all attributes, so each data-link id is unique in
                    ' the table and pairs with the data-locid placeholder of the same number below
                    ' it.
                    cnt2 += 1
                    Dim kunnrcnt2 As Integer = clakunnr(tkey).Count
                    ' The Double quotient is converted to Integer on assignment, which also rounds
                    ' halves to even.
                    Dim perc2 As Integer = If(clistcount = 0, 0, kunnrcnt2 * 100 / clistcount)
                    Dim tatnam As String = tkey.Split(vbTab)(0)
                    Dim tatwrt As String = tkey.Split(vbTab)(1)
                    Dim atwrtname As String = myiclass.mymeta.valuename(tatnam, tatwrt)
                    sb.Append("<tr>")
                    sb.Append("<td style='width:300px; font-size:12px; padding:0px;'>")
                    sb.Append("<div class='container' data-link='" & "customers" & "." & cnt2.ToString() & "'")
                    sb.Append("style='padding-bottom:0px; padding-top:4px; clear:both;'>")
                    ' The hidden atnam and atwrt spans give the clicked row the key that
                    ' display_customers looks up.
                    sb.Append("<span style='display:none' title='key:atnam'>" & HttpUtility.HtmlEncode(tatnam) & "</span>")
                    sb.Append("<span style='display:none' title='key:atwrt'>" & HttpUtility.HtmlEncode(tatwrt) & "</span>")
                    sb.Append("<div class='arrowplus' ")
                    sb.Append("ontouchstart='get_sessionobject().select_object(this,""CampaignCustomers""); return false;' ")
                    sb.Append("onclick='get_sessionobject().select_object(this,""CampaignCustomers""); return false;' ")
                    sb.Append("style='width:20px; margin-right:4px'>")
                    sb.Append("&nbsp;")
                    sb.Append("</div>")
                    sb.Append("<span style='display:inline-block; padding-top:4px'>" & HttpUtility.HtmlEncode(atwrtname) & "</span>")
                    sb.Append("</td>")
                    sb.Append("<td style='width:100px; font-size:12px; padding:0px; text-align:right;'>" & kunnrcnt2.ToString() & "</td>")
                    sb.Append("<td style='width:100px; font-size:12px; padding:0px; text-align:right;'>" & perc2.ToString() & "%</td>")
                    sb.Append("<td></td>")
                    sb.Append("</tr>")
                    ' customerlist
                    sb.Append("<tr><td colspan=4>")
                    sb.Append("<span style='display:none' title='key:atnam'>" & HttpUtility.HtmlEncode(tatnam) & "</span>")
                    sb.Append("<span style='display:none' title='key:atwrt'>" & HttpUtility.HtmlEncode(tatwrt) & "</span>")
                    sb.Append("<div data-locid='" & "customers" & "." & cnt2.ToString() & "'></div>")
                    sb.Append("</div>")
                    sb.Append("</td></tr>")
                End If
            Next
        Next

        sb.Append("</table>")
        Me.classification_total_html = sb.ToString()

    End Sub

End Class
