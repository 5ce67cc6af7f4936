' Maintains one customer list against a back end: it loads the list's settings as tab-separated
' key/value lines, turns them into display HTML, writes them back, and starts generation, file
' upload, content display and deletion. Each back-end call goes through ic.RfcRequest using the
' shared rfc_input and rfc_output collections, which every caller clears first. When a call
' concerns one list, the list id is its first input line. read_details fills the fields and then
' lines up the ten classification slots with the admin settings, and the build_*_html methods only
' read those fields. save, generate and save_uploaded_file call read_details again after writing,
' so the fields show what the back end stored.
Imports NormeLor
Imports guinet
Imports System.Web
Imports System.Text

Public Class clist
    Inherits S10_clist


#Region "read_details"
    ''' <summary>
    ''' Sends the id as the only input line and gets back lines of the form KEY, tab, value. Known
    ''' keys set the matching field and TITLE.xx or PARTNERS.xx keys fill the language and partner
    ''' rows. A key missing from the reply leaves its field as it was, because no field is reset
    ''' except titles, title and partners. The classification slots are remapped at the end.
    ''' </summary>
    Sub read_details()
        rfc_input.Clear()
        rfc_output.Clear()
        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id
        ic.RfcRequest("CIS.CLIST_READ", "S", rfc_input, rfc_output)

        titles.Clear()
        title = ""
        ' The configured language list, such as "de,en", decides which title rows exist. When it
        ' is empty, only the session language gets a row.
        Dim languages As String = mys10cis.myuser.mycisconfig.languages
        If languages = "" Then
            languages = UserSession.Language
        End If

        ' One partner row is made per role in the admin settings, so PARTNERS.xx values whose role
        ' is not configured are dropped further down.
        partners.Clear()
        For Each z As tpart In mys10cis.myclistadmin.partnerroles
            Dim p As clistpartners = partners.AddNew()
            p.parvw = z.parvw
            p.vtext = z.vtext
        Next

        ' Keys are upper-cased, so "de,en" gives rows DE and EN, which match the two characters
        ' after "TITLE." in the reply keys.
        For Each l As String In languages.ToUpper().Split(",")
            Dim t As dropdownitem = titles.AddNew()
            t.keyfield = l
            t.textfield = ""
        Next

        For Each s As simplestring In rfc_output
            ' Each line needs a tab: values(0) is the key and values(1) is the value, and both are
            ' trimmed.
            Dim values As String() = s.content.Split(vbTab)
            Dim x As String = values(0).Trim()
            Dim y As String = values(1).Trim()

            Select Case x
                Case "CUSER" : cuser = y
                ' Date keys go through veltemex.parseDate, the counterpart of the yyyyMMdd text
                ' that the Date overload of save_attribute writes.
                Case "CDATE" : [cdate] = veltemex.parseDate(y)
                Case "UUSER" : uuser = y
                Case "UDATE" : udate = veltemex.parseDate(y)
                Case "AUTHORIZATION" : authorization = y
                Case "PERUSER" : peruser = y
                Case "BASECLIST" : baseclist = y
                Case "ACTIVE" : active = y
                Case "TILEACTIVE" : tileactive = y
                Case "ACTIVEUSERS" : activeusers = y
                Case "COMMENT" : comment = y
                Case "GENRULE" : genrule = y
                Case "GENDATE" : gendate = veltemex.parseDate(y)
                Case "GENTIME" : gentime = y
                Case "GENUSER" : genuser = y
                Case "GENCOUNT" : gencount = CType(y, Integer)
                Case "GENRUNTIME" : genruntime = CType(y, Integer)
                Case "GENERROR" : generror = y
                ' A stored "0" or an empty value sets the slot to null instead of zero.
                ' save_details writes MAXCOUNT back only when it is above zero.
                Case "MAXCOUNT" : If y = "0" OrElse y = "" Then Me.Slot.maxcount.SetNull() Else maxcount = CType(y, Integer)
                Case "BYSALESDESCENDING" : bysalesdescending = y
                Case "SALESLIMIT1" : saleslimit1 = y
                Case "SALESLIMIT2" : saleslimit2 = y
                Case "SALESLIMIT3" : saleslimit3 = y
                Case "SALESLIMIT4" : saleslimit4 = y
                Case "ADDONEXITNAME" : addonexitname = y
                Case "ADDONEXITPARAMETERS" : addonexitparameters = y

                Case "SALESDIFF1" : salesdiff1 = y
                Case "SALESDIFF2" : salesdiff2 = y
                Case "SALESDIFFPERC1" : salesdiffperc1 = y
                Case "SALESDIFFPERC2" : salesdiffperc2 = y
                Case "OVERDUE1" : overdue1 = y
                Case "OVERDUE2" : overdue2 = y

                Case "WHERE0" : where0 = y
                Case "WHERE1" : where1 = y
                Case "WHERE2" : where2 = y
                Case "WHERE3" : where3 = y
                Case "WHERE4" : where4 = y
                Case "WHERE5" : where5 = y
                Case "WHERE6" : where6 = y
                Case "WHERE7" : where7 = y
                Case "WHERE8" : where8 = y
                Case "WHERE9" : where9 = y

                Case "CLATTR0" : clattr0 = y
                Case "CLWHERE0" : clwhere0 = y
                Case "CLWHERE100" : clwhere100 = y
                Case "CLATTR1" : clattr1 = y
                Case "CLWHERE1" : clwhere1 = y
                Case "CLWHERE101" : clwhere101 = y
                Case "CLATTR2" : clattr2 = y
                Case "CLWHERE2" : clwhere2 = y
                Case "CLWHERE102" : clwhere102 = y
                Case "CLATTR3" : clattr3 = y
                Case "CLWHERE3" : clwhere3 = y
                Case "CLWHERE103" : clwhere103 = y
                Case "CLATTR4" : clattr4 = y
                Case "CLWHERE4" : clwhere4 = y
                Case "CLWHERE104" : clwhere104 = y
                Case "CLATTR5" : clattr5 = y
                Case "CLWHERE5" : clwhere5 = y
                Case "CLWHERE105" : clwhere105 = y
                Case "CLATTR6" : clattr6 = y
                Case "CLWHERE6" : clwhere6 = y
                Case "CLWHERE106" : clwhere106 = y
                Case "CLATTR7" : clattr7 = y
                Case "CLWHERE7" : clwhere7 = y
                Case "CLWHERE107" : clwhere107 = y
                Case "CLATTR8" : clattr8 = y
                Case "CLWHERE8" : clwhere8 = y
                Case "CLWHERE108" : clwhere108 = y
                Case "CLATTR9" : clattr9 = y
                Case "CLWHERE9" : clwhere9 = y
                Case "CLWHERE109" : clwhere109 = y

                Case Else

                    ' multi language title
                    If x.StartsWith("TITLE.") Then
                        For Each tl As dropdownitem In titles
                            ' For "TITLE.EN", Substring(6, 2) gives "EN", which fills the EN title
                            ' row.
                            If tl.keyfield = x.Substring(6, 2) Then
                                tl.textfield = y
                            End If
                        Next

                        ' The visible title is the one whose language code equals the upper-cased
                        ' session language.
                        If x.Substring(6, 2) = UserSession.Language.ToUpper() Then
                            title = y
                        End If
                    End If

                    ' multi language partners
                    If x.StartsWith("PARTNERS.") Then
                        For Each p As clistpartners In partners
                            ' For "PARTNERS.ZA", Substring(9, 2) gives "ZA", which is compared
                            ' with each row's parvw.
                            If p.parvw = x.Substring(9, 2) Then
                                p.partners = y
                            End If
                        Next
                    End If
            End Select

            ' If no title matched the session language, the list id is shown as the title.
            If title = "" Then
                title = id
            End If
        Next

        ' clist1 is filled by ic.Copy(Me) before any slot is changed. check_attr then looks up the
        ' stored attribute pairings on clist1 while it rewrites this object's slot fields by
        ' reference.
        Dim clistadmin As clistadmin = veltemex.mys10cis.myclistadmin
        Dim clist1 = New clist
        clist1.ic.Copy(Me)
        check_attr(clist1, clistadmin.clattr0, clattr0, clwhere0, clwhere100)
        check_attr(clist1, clistadmin.clattr1, clattr1, clwhere1, clwhere101)
        check_attr(clist1, clistadmin.clattr2, clattr2, clwhere2, clwhere102)
        check_attr(clist1, clistadmin.clattr3, clattr3, clwhere3, clwhere103)
        check_attr(clist1, clistadmin.clattr4, clattr4, clwhere4, clwhere104)
        check_attr(clist1, clistadmin.clattr5, clattr5, clwhere5, clwhere105)
        check_attr(clist1, clistadmin.clattr6, clattr6, clwhere6, clwhere106)
        check_attr(clist1, clistadmin.clattr7, clattr7, clwhere7, clwhere107)
        check_attr(clist1, clistadmin.clattr8, clattr8, clwhere8, clwhere108)
        check_attr(clist1, clistadmin.clattr9, clattr9, clwhere9, clwhere109)

    End Sub

    ''' <summary>
    ''' Makes slot n hold the attribute that the admin settings give for slot n. If it already does,
    ''' the where values stay. Otherwise both where values are cleared and taken from whichever slot
    ''' of copyme held that attribute. Example: admin slot 1 is COLOR and the stored list had COLOR
    ''' in slot 3 with clwhere3 "'RED'", so slot 1 becomes COLOR with where "'RED'". If an attribute
    ''' now leaves the admin settings, its values are dropped.
    ''' </summary>
    Public Sub check_attr(copyme As clist, admclattr As String, ByRef xattr As String, ByRef xwhere0 As String, ByRef xwhere1 As String)
        If xattr = admclattr Then
            Return
        End If
        xattr = admclattr
        xwhere0 = ""
        xwhere1 = ""
        If admclattr = "" Then
            Return
        End If
        ' The checks do not stop at the first hit, so if several slots of copyme hold the same
        ' attribute, the last matching slot wins.
        If admclattr = copyme.clattr0 Then
            xwhere0 = copyme.clwhere0
            xwhere1 = copyme.clwhere100
        End If
        If admclattr = copyme.clattr1 Then
            xwhere0 = copyme.clwhere1
            xwhere1 = copyme.clwhere101
        End If
        If admclattr = copyme.clattr2 Then
            xwhere0 = copyme.clwhere2
            xwhere1 = copyme.clwhere102
        End If
        If admclattr = copyme.clattr3 Then
            xwhere0 = copyme.clwhere3
            xwhere1 = copyme.clwhere103
        End If
        If admclattr = copyme.clattr4 Then
            xwhere0 = copyme.clwhere4
            xwhere1 = copyme.clwhere104
        End If
        If admclattr = copyme.clattr5 Then
            xwhere0 = copyme.clwhere5
            xwhere1 = copyme.clwhere105
        End If
        If admclattr = copyme.clattr6 Then
            xwhere0 = copyme.clwhere6
            xwhere1 = copyme.clwhere106
        End If
        If admclattr = copyme.clattr7 Then
            xwhere0 = copyme.clwhere7
            xwhere1 = copyme.clwhere107
        End If
        If admclattr = copyme.clattr8 Then
            xwhere0 = copyme.clwhere8
            xwhere1 = copyme.clwhere108
        End If
        If admclattr = copyme.clattr9 Then
            xwhere0 = copyme.clwhere9
            xwhere1 = copyme.clwhere109
        End If
    End Sub

#End Region

#Region "build html values"
    Sub build_active_html()
        ' The back end's flags use "X" for true, and any other value, including empty, counts as
        ' false.
        If active = "X" Then
            active_html = "<img src='../../../icons/icon_available.png' style='width:16px;height:16px;'>"
        Else
            active_html = "<img src='../../../icons/icon_notavailable.png' style='width:16px;height:16px;'>"
        End If
    End Sub
    Sub build_active_html_yesno()
        If active = "X" Then
            active_html_yesno = ic.MessageText("TEXTSTRING_YES")
        Else
            active_html_yesno = ic.MessageText("TEXTSTRING_NO")
        End If
    End Sub

    Sub build_tileactive_html()
        If tileactive = "X" Then
            tileactive_html = "<img src='../../../icons/icon_available.png' style='width:16px;height:16px;'>"
        Else
            tileactive_html = "<img src='../../../icons/icon_notavailable.png' style='width:16px;height:16px;'>"
        End If
    End Sub
    Sub build_tileactive_html_yesno()
        If tileactive = "X" Then
            tileactive_html_yesno = ic.MessageText("TEXTSTRING_YES")
        Else
            tileactive_html_yesno = ic.MessageText("TEXTSTRING_NO")
        End If
    End Sub
    ''' <summary>
    ''' "=MC" is a marker value that shows a message text instead of a list. Any other value is
    ''' looked up by reading that list's details, giving "id title" HTML-encoded, for example "B2
    ''' South".
    ''' </summary>
    Sub build_baseclist_html()
        ' title of baselist
        baseclist_html = ""
        If baseclist = "" Then
            Return
        End If
        If baseclist = "=MC" Then
            baseclist_html = HttpUtility.HtmlEncode(ic.MessageText("TEXTSTRING_MYCUSTOMERS"))
        Else
            Dim baseclist_obj As New clist
            baseclist_obj.id = baseclist
            baseclist_obj.read_details()
            baseclist_html = baseclist + " " + baseclist_obj.title
            baseclist_html = HttpUtility.HtmlEncode(baseclist_html)
        End If
    End Sub

    Sub build_bysalesdescending_html()
        If bysalesdescending = "X" Then
            bysalesdescending_html = ic.MessageText("TEXTSTRING_BYSALES")
        Else
            bysalesdescending_html = ""
        End If
    End Sub

    Sub build_peruser_html_icon()
        If peruser = "X" Then
            peruser_html_icon = "<img src='../../../icons/icon_peruser.png' style='width:16px;height:16px;'>"
        Else
            peruser_html_icon = " "
        End If
    End Sub

    Sub build_peruser_html_yesno()
        If peruser = "X" Then
            peruser_html_yesno = ic.MessageText("TEXTSTRING_YES")
        Else
            peruser_html_yesno = ic.MessageText("TEXTSTRING_NO")
        End If
    End Sub

    ''' <summary>
    ''' Asks the back end for every list and builds "id title-&gt;id" entries joined by "|", leaving
    ''' out this list itself. Example: the rows A1/North and B2/South with own id A1 give "B2
    ''' South-&gt;B2".
    ''' </summary>
    Sub build_dropdown_baseclist()
        Dim items As New List(Of String)
        rfc_input.Clear()
        rfc_output.Clear()
        ic.RfcRequest("CIS.CLIST_LIST_ALL", "S", rfc_input, rfc_output)
        For Each s As simplestring In rfc_output
            Dim values As String() = s.content.Split(vbTab)
            Dim id2 As String = values(0).Trim
            Dim title As String = values(1).Trim
            If id2 <> id Then
                items.Add(id2 + " " + title + "->" + id2)
            End If
        Next
        dropdown_baseclist = String.Join("|", items.ToArray)
    End Sub

    ''' <summary>
    ''' Takes the text of the first admin generation rule whose key equals genrule, and falls back
    ''' to the raw genrule code when none matches.
    ''' </summary>
    Sub build_genrule_html()
        genrule_html = genrule
        For Each d As dropdownitem In veltemex.mys10cis.myclistadmin.genrules
            If d.keyfield = genrule Then
                genrule_html = HttpUtility.HtmlEncode(d.textfield)
                Exit For
            End If
        Next
    End Sub

    Sub build_authorization_html()
        If authorization <> "" Then
            authorization_html = "CISMOBILE." + authorization
        Else
            authorization_html = ""
        End If
    End Sub

    Sub build_generror_html()
        generror_html = ""
        If generror <> "" Then
            generror_html = "<div style='color:red;'>" + HttpUtility.HtmlEncode(generror) + "</div>"
        End If
    End Sub

    ''' <summary>
    ''' Joins the non-empty where0 to where9 values, each HTML-encoded, with a blank line between
    ''' them.
    ''' </summary>
    Sub build_where_html()
        where_html = ""
        If where0 <> "" Then
            where_html = HttpUtility.HtmlEncode(where0)
        End If
        If where1 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where1)
        End If
        If where2 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where2)
        End If
        If where3 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where3)
        End If
        If where4 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where4)
        End If
        If where5 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where5)
        End If
        If where6 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where6)
        End If
        If where7 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where7)
        End If
        If where8 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where8)
        End If
        If where9 <> "" Then
            where_html += "<BR><BR>" + HttpUtility.HtmlEncode(where9)
        End If
    End Sub

    Sub build_classification_html()
        classification_html = ""
        add_classification_html(clattr0, clwhere0, clwhere100)
        add_classification_html(clattr1, clwhere1, clwhere101)
        add_classification_html(clattr2, clwhere2, clwhere102)
        add_classification_html(clattr3, clwhere3, clwhere103)
        add_classification_html(clattr4, clwhere4, clwhere104)
        add_classification_html(clattr5, clwhere5, clwhere105)
        add_classification_html(clattr6, clwhere6, clwhere106)
        add_classification_html(clattr7, clwhere7, clwhere107)
        add_classification_html(clattr8, clwhere8, clwhere108)
        add_classification_html(clattr9, clwhere9, clwhere109)
    End Sub

    ''' <summary>
    ''' Adds a two-cell table for one classification slot when attr is set, even if it has no
    ''' values. The attribute name and each value are turned into display texts through the admin
    ''' classattributes; if no entry is found, the raw code is shown. [where] values are listed
    ''' after a plus icon and where100 values after a minus icon.
    ''' </summary>
    Sub add_classification_html(attr As String, [where] As String, where100 As String)
        If attr = "" Then
            Return
        End If
        Dim xattr As String = ""
        xattr = attr
        For Each a As clistcla In veltemex.mys10cis.myclistadmin.classattributes
            If a.atinn = attr Then
                xattr = a.atbez
                Exit For
            End If
        Next
        Dim add1 As String = ""
        If [where] <> "" Then
            For Each add0 As String In [where].Split(",")
                ' Values are stored as a comma list of quoted codes, so "'01', '02'" becomes 01
                ' and 02 before the lookup.
                add0 = add0.Trim().TrimStart("'").TrimEnd("'")
                Dim id0 As String = add0 ' undefined id
                For Each a As clistcla In veltemex.mys10cis.myclistadmin.classattributes
                    If a.atinn = attr AndAlso a.atwrt = add0 Then
                        id0 = a.atwtb
                        Exit For
                    End If
                Next

                If add1 = "" Then
                    add1 = "<img src='../../../icons/icon_plus_48x48.png' style='width:16px; height:16px;'>" + "&nbsp;"
                Else
                    add1 += ", "
                End If
                add1 += HttpUtility.HtmlEncode(id0)
            Next
        End If

        Dim add2 As String = ""
        If where100 <> "" Then
            For Each add0 As String In where100.Split(",")
                add0 = add0.Trim().TrimStart("'").TrimEnd("'")
                Dim id0 As String = add0 ' undefined id
                For Each a As clistcla In veltemex.mys10cis.myclistadmin.classattributes
                    If a.atinn = attr AndAlso a.atwrt = add0 Then
                        id0 = a.atwtb
                        Exit For
                    End If
                Next

                ' The minus group is indented with non-breaking spaces only when a plus group came
                ' before it on the same line.
                If add2 = "" Then
                    If add1 <> "" Then
                        add2 = "&nbsp;&nbsp;&nbsp;&nbsp;"
                    End If
                    add2 += "<img src='../../../icons/icon_minus_48x48.png' style='width:16px; height:16px;'>" + "&nbsp;"
                Else
                    add2 += ", "
                End If
                add2 += HttpUtility.HtmlEncode(id0)
            Next
        End If
        classification_html += "<table><TR>"
        classification_html += "<TD style='width:300px; padding:2px; '>" + HttpUtility.HtmlEncode(xattr) + "</TD>"
        classification_html += "<TD style='width:400px; padding:2px; '>" + add1 + add2 + "</TD></TR></table>"
    End Sub

    Sub build_partners_html()
        Dim Builder As New System.Text.StringBuilder
        Builder.Append("<table>")

        ' Rows whose partners value is blank are skipped, so an empty list produces just
        ' "<table></table>".
        For Each p As clistpartners In partners
            If p.partners.Trim() <> "" Then
                Builder.Append("<tr>")
                Builder.Append("<td style='width:180px; padding:2px;'>" + HttpUtility.HtmlEncode(p.vtext) + "</td>")
                Builder.Append("<td style='width:30px; padding:2px;'>" + HttpUtility.HtmlEncode(p.parvw) + "</td>")
                Builder.Append("<td style='width:620px; padding:2px;'>" + HttpUtility.HtmlEncode(p.partners) + "</td>")
                Builder.Append("</tr>")
            End If
        Next

        Builder.Append("</table>")
        partners_html = Builder.ToString
    End Sub


#End Region


#Region "customerlist"

    ''' <summary>
    ''' Input is the list id, then genuser for per-user lists or "*" otherwise. Each reply line has
    ''' at least six tab-separated columns, read in order: kunnr, name1, name2, ort01, pstlz and
    ''' land1.
    ''' </summary>
    Sub read_customerlist()
        rfc_input.Clear()
        rfc_output.Clear()

        customerlist.Clear()

        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id
        simple = rfc_input.AddNew()
        If peruser = "X" Then
            simple.content = genuser
        Else
            simple.content = "*"
        End If

        ic.RfcRequest("CIS.CLIST_CUSTOMER_LIST", "S", rfc_input, rfc_output)

        For Each simple In rfc_output
            Dim values As String() = simple.content.Split(vbTab)
            Dim s As customermini = customerlist.AddNew()
            s.kunnr = values(0).Trim()
            s.name1 = values(1).Trim()
            s.name2 = values(2).Trim()
            s.ort01 = values(3).Trim()
            s.pstlz = values(4).Trim()
            s.land1 = values(5).Trim()
        Next

        sort_customerlist()

    End Sub

    Sub sort_customerlist()
        ' With no sort key chosen, the list is sorted by kunnr.
        If customerlist_sort = "" Then
            customerlist_sort = "kunnr"
        End If
        customerlist.Sort(customerlist_sort)
    End Sub


#End Region

#Region "create"

    Sub build_mys10cis()
        ' create_set_defaults and the other methods reach the admin settings and user config
        ' through mys10cis, so this field has to be set before they run.
        mys10cis = veltemex.mys10cis
    End Sub


    ' set defaults when create, but not on copy
    Sub create_set_defaults()
        genrule = "DAY"
        peruser = "X"
        baseclist = "=MC"

        ' multi language title
        titles.Clear()
        ' Title and partner rows are built the same way as in read_details, so a new list offers
        ' the same language and partner rows as a loaded one.
        Dim languages As String = mys10cis.myuser.mycisconfig.languages
        If languages = "" Then
            languages = UserSession.Language
        End If
        For Each l As String In languages.ToUpper().Split(",")
            Dim t As dropdownitem = titles.AddNew()
            t.keyfield = l
            t.textfield = ""
        Next

        ' partner
        partners.Clear()
        For Each z As tpart In mys10cis.myclistadmin.partnerroles
            Dim p As clistpartners = partners.AddNew()
            p.parvw = z.parvw
            p.vtext = z.vtext
        Next

        Dim admin As clistadmin
        admin = mys10cis.myclistadmin
        ' A new list starts with exactly the admin's attribute in each classification slot, so
        ' check_attr in read_details leaves them unchanged after the first save.
        clattr0 = admin.clattr0
        clattr1 = admin.clattr1
        clattr2 = admin.clattr2
        clattr3 = admin.clattr3
        clattr4 = admin.clattr4
        clattr5 = admin.clattr5
        clattr6 = admin.clattr6
        clattr7 = admin.clattr7
        clattr8 = admin.clattr8
        clattr9 = admin.clattr9
    End Sub


    ' reset some fields on copy
    Sub copy_set_defaults()
        ' Clears the creation, change and generation fields so that a copied list does not carry
        ' the source list's audit or run data.
        cuser = ""
        Me.Slot.cdate.SetNull()
        uuser = ""
        Me.Slot.udate.SetNull()
        Me.Slot.gendate.SetNull()
        genuser = ""
        gentime = ""
        gencount = 0
        genruntime = 0
    End Sub

    Sub save()
        ' Reading back after the write reloads the fields from the stored state and reapplies the
        ' slot mapping.
        save_details()
        read_details()
        ic.InfoMessage("CLIST_SAVED")

    End Sub
    Sub save_details()

        ' Any status other than "update" means a new list. A new list needs an id, and an existing
        ' list with that id is detected by a non-empty CUSER after reading it.
        If status <> "update" Then
            If id = "" Then
                ic.ErrorMessage("", "Please specify an id")
            Else
                Dim c As clist = New clist
                c.id = id
                c.read_details()
                If c.cuser <> "" Then
                    ic.ErrorMessage("", "Kundenliste " + id + " existiert bereits")
                End If
            End If
        End If


        ' The "=MC" base forces per-user. The UPLOAD rule runs afterwards and wins: with baseclist
        ' "=MC" and genrule "UPLOAD", peruser ends as "" and baseclist as "".
        If baseclist = "=MC" Then
            peruser = "X"
        End If

        If genrule = "UPLOAD" Then
            peruser = ""
            baseclist = ""
        End If

        rfc_input.Clear()
        rfc_output.Clear()

        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id

        ' Save attributes in right order (alphabetically)
        save_attribute("CUSER", cuser)
        save_attribute("CDATE", [cdate])
        save_attribute("UUSER", uuser)
        save_attribute("UDATE", udate)
        save_attribute("AUTHORIZATION", authorization)
        save_attribute("PERUSER", peruser)
        save_attribute("BASECLIST", baseclist)
        save_attribute("ACTIVE", active)
        save_attribute("TILEACTIVE", tileactive)
        ' Spaces are stripped from the active users and partner values, so "U1, U2" is stored as
        ' "U1,U2".
        save_attribute("ACTIVEUSERS", activeusers.Trim.Replace(" ", ""))
        save_attribute("COMMENT", comment)
        save_attribute("GENRULE", genrule)
        save_attribute("GENDATE", gendate)
        save_attribute("GENCOUNT", gencount)
        save_attribute("GENRUNTIME", genruntime)
        If maxcount > 0 Then
            save_attribute("MAXCOUNT", maxcount)
        End If
        save_attribute("BYSALESDESCENDING", bysalesdescending)
        save_attribute("SALESLIMIT1", saleslimit1)
        save_attribute("SALESLIMIT2", saleslimit2)
        save_attribute("SALESLIMIT3", saleslimit3)
        save_attribute("SALESLIMIT4", saleslimit4)
        save_attribute("SALESDIFF1", salesdiff1)
        save_attribute("SALESDIFF2", salesdiff2)
        save_attribute("SALESDIFFPERC1", salesdiffperc1)
        save_attribute("SALESDIFFPERC2", salesdiffperc2)

        save_attribute("OVERDUE1", overdue1)
        save_attribute("OVERDUE2", overdue2)

        save_attribute("ADDONEXITNAME", addonexitname)
        save_attribute("ADDONEXITPARAMETERS", addonexitparameters)

        save_attribute("WHERE0", where0)
        save_attribute("WHERE1", where1)
        save_attribute("WHERE2", where2)
        save_attribute("WHERE3", where3)
        save_attribute("WHERE4", where4)
        save_attribute("WHERE5", where5)
        save_attribute("WHERE6", where6)
        save_attribute("WHERE7", where7)
        save_attribute("WHERE8", where8)
        save_attribute("WHERE9", where9)

        ' Slot numbers are single digits, so the keys come out as CLATTRn, CLWHEREn and
        ' CLWHERE10n, for example CLWHERE103 for slot 3. These match the keys read_details parses.
        save_attribut_cl("0", clattr0, clwhere0, clwhere100)
        save_attribut_cl("1", clattr1, clwhere1, clwhere101)
        save_attribut_cl("2", clattr2, clwhere2, clwhere102)
        save_attribut_cl("3", clattr3, clwhere3, clwhere103)
        save_attribut_cl("4", clattr4, clwhere4, clwhere104)
        save_attribut_cl("5", clattr5, clwhere5, clwhere105)
        save_attribut_cl("6", clattr6, clwhere6, clwhere106)
        save_attribut_cl("7", clattr7, clwhere7, clwhere107)
        save_attribut_cl("8", clattr8, clwhere8, clwhere108)
        save_attribut_cl("9", clattr9, clwhere9, clwhere109)

        For Each t As dropdownitem In titles
            save_attribute("TITLE." + t.keyfield, t.textfield)
        Next

        For Each p As clistpartners In partners
            If p.partners.Trim <> "" Then
                save_attribute("PARTNERS." + p.parvw, p.partners.Trim.Replace(" ", ""))
            End If
        Next
        ic.RfcRequest("CIS.CLIST_WRITE", "S", rfc_input, rfc_output)
        ' After the write, the two change counters on the shared objects are increased by one.
        mys10cis.myclistadmin.clist_update_count += 1
        mys10cis.clistdropdown_changelevel += 1

        ' From now on, repeated saves of this object skip the new-list id checks.
        status = "update"

    End Sub

    ''' <summary>
    ''' Not allowed for UPLOAD lists. When the base list is read with perdelivery coming back True,
    ''' the list is switched to per-user. The list is saved first, so the back end generates from
    ''' the stored settings.
    ''' </summary>
    Sub generate()
        If genrule = "UPLOAD" Then
            ic.InfoMessage("UPLOAD_NO_GENERATION")
            Return
        End If

        Dim perdelivery As Boolean = False
        Dim baseclist1 As New List(Of String)
        If baseclist <> "" Then
            baseclist1 = mys10cis.myclistadmin.read_clist(baseclist, perdelivery)
            If perdelivery = True Then
                peruser = "X"
            End If
        End If

        save_details()

        rfc_input.Clear()
        rfc_output.Clear()

        ' The request lines go in this order: the id, six dictionary values, then one line per key
        ' of the base list.
        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id

        simple = rfc_input.AddNew() ' struct= dictionary list
        simple.content = veltemex.dictionary.GetItem("VISS001")
        simple = rfc_input.AddNew() 'type=Dictionary item
        simple.content = veltemex.dictionary.GetItem("BUKRS")
        simple = rfc_input.AddNew()
        simple.content = veltemex.dictionary.GetItem("VKORG")
        simple = rfc_input.AddNew()
        simple.content = veltemex.dictionary.GetItem("VTWKU")
        simple = rfc_input.AddNew()
        simple.content = veltemex.dictionary.GetItem("VTWEG")
        simple = rfc_input.AddNew()
        simple.content = veltemex.dictionary.GetItem("SPAKU")

        For Each k As String In baseclist1
            simple = rfc_input.AddNew()
            simple.content = k
        Next
        ic.RfcRequest("CIS.CLIST_GENERATE", "S", rfc_input, rfc_output)

        read_details()
    End Sub

    ''' <summary>
    ''' Only lists with the UPLOAD rule can take a file. They are saved as not per-user before the
    ''' upload screen opens.
    ''' </summary>
    Sub upload()
        If genrule <> "UPLOAD" Then
            ic.InfoMessage("GENERATION_NO_UPLOAD")
            Return
        End If
        peruser = ""
        save_details()
        veltemex.mys10cis.ic.NextScreen("menu_clist_upload")
    End Sub

    ''' <summary>
    ''' Reads the uploaded text file and sends one key per line after the list id. Lines whose raw
    ''' text starts with "*" or "//" are skipped. Other lines have leading blanks trimmed and are
    ''' cut at the first whitespace, tab, comma or semicolon. Example: "  0000123, Foo" sends
    ''' "0000123". A line that starts with a stop character or is blank sends nothing.
    ''' </summary>
    Sub save_uploaded_file()

        Dim filename As String = ic.UploadedFile(ufilename)
        Dim filepath As String = ic.Session.RootPath + "\" + filename

        rfc_input.Clear()
        rfc_output.Clear()

        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id

        ' lines of text file
        Dim S As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filepath)
        Dim Str As String
        Dim stops As String = vbTab + vbCr + vbLf + "," + ";"
        Do
            Str = S.ReadLine
            If Str IsNot Nothing Then
                ' The comment check runs before TrimStart, so " *x" is not treated as a comment
                ' and sends "*x".
                If Not Str.StartsWith("*") AndAlso Not Str.StartsWith("//") Then ' ignore comments
                    Dim t As String = Str.TrimStart
                    Dim p As Integer = 0
                    Do While p < t.Length AndAlso t.Substring(p, 1).Trim <> "" AndAlso Not stops.Contains(t.Substring(p, 1))
                        p += 1
                    Loop
                    If p > 0 Then
                        t = t.Substring(0, p)
                        simple = rfc_input.AddNew()
                        simple.content = t
                    End If
                End If
            End If
        Loop Until Str Is Nothing
        S.Close()

        ic.RfcRequest("CIS.CLIST_UPLOAD", "S", rfc_input, rfc_output)


        read_details()
        ufilename = ""
        veltemex.mys10cis.ic.NextScreen("menu_clist_main")
    End Sub

    Sub showcontent()

        ' A gencount of zero means nothing was generated, so the content screen is not opened.
        If gencount = 0 Then
            ic.InfoMessage("CLIST_EMPTY")
            Return
        End If

        read_customerlist()
        mys10cis.ic.NextScreen("menu_clist_display")
    End Sub

    Sub upload_return()
        mys10cis.ic.NextScreen("menu_clist_main")
    End Sub

    Sub showcontent_return()
        mys10cis.ic.NextScreen("menu_clist_main")
    End Sub
#End Region

    ''' <summary>
    ''' Blank values are not written at all, so on the next read the key is absent and the field
    ''' keeps its current value.
    ''' </summary>
    Sub save_attribute(name As String, value As String)
        If value.Trim() = "" Then Return
        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = name + vbTab + value
    End Sub

    ''' <summary>
    ''' Dates at or before the cut-off are left out. Other dates are written as yyyyMMdd text after
    ''' the tab.
    ''' </summary>
    Sub save_attribute(name As String, value As Date)
        If value <= New Date(CLng("20000101")) Then Return
        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = name + vbTab + value.ToString("yyyyMMdd")
    End Sub

    ''' <summary>
    ''' Unlike the other overloads, this one always writes, even a zero, so GENCOUNT and GENRUNTIME
    ''' are always sent.
    ''' </summary>
    Sub save_attribute(name As String, value As Integer)
        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = name + vbTab + value.ToString()
    End Sub

    ''' <summary>
    ''' A slot is saved only when it has an attribute and at least one of its two where values.
    ''' Otherwise the slot is left out of the write.
    ''' </summary>
    Sub save_attribut_cl(no As String, attr As String, w As String, w100 As String)
        If attr = "" Then
            Return
        End If
        If w = "" AndAlso w100 = "" Then
            Return
        End If

        save_attribute("CLATTR" + no, attr)
        save_attribute("CLWHERE" + no, w)
        save_attribute("CLWHERE10" + no, w100)
    End Sub

    ''' <summary>
    ''' Removes the list, increases only the admin update counter, and returns to the overview of
    ''' lists.
    ''' </summary>
    Sub delete()
        rfc_input.Clear()
        rfc_output.Clear()

        Dim simple As simplestring = rfc_input.AddNew()
        simple.content = id

        ic.RfcRequest("CIS.CLIST_DELETE", "S", rfc_input, rfc_output)
        mys10cis.myclistadmin.clist_update_count += 1
        ic.InfoMessage("", "Liste gelöscht")
        on_exit_main()
    End Sub

    Sub on_exit_main()
        mys10cis.goto_clists()
    End Sub

End Class
