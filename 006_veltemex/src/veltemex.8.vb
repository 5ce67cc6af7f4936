' Loads customer visits and CRM activity customizing, and turns them and other loaded sales data
' into the pipe-joined strings the dropdown controls use. build_visit_customizing and
' build_allvisitsdb call RFC functions and parse tab-separated output lines. A tag in the first
' column picks each line's record type, and the rows go into shared tables (visits_*_tab,
' allvisitsdb, vpersons) that later builders read, so those loaders must run before
' build_dropdown_visits, build_dropdown_visits_pernr and build_dropdown_visits_parnr. Many
' builders emit sorted "text->key" entries joined by "|". The sales-document builders also reset a
' stale filter to "*" and re-run the matching filter or read.
Imports Microsoft.VisualBasic.FileIO.FileSystem


Imports Microsoft.Exchange.WebServices.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports ChartDirector
Imports System.IO.Compression
Imports System.Net.Mail
Imports Newtonsoft
Imports HiQPdf
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Management

Partial Public Class veltemex
    Inherits S10_veltemex

    ' This is a private part of the class
    ' building dropdown lists



#Region "build_dropdown"


    ''' <summary>
    ''' Reads the current customer's visits through CIS.CUSTOMER_VISITS and rebuilds allvisitsdb and
    ''' vpersons from the reply. Input rows are positional, so the order of the AddNew calls below
    ''' fixes which value each slot receives: customer, start date, the three organisation lists,
    ''' three CRM partner values, then the activity type list.
    ''' </summary>
    Public Sub build_allvisitsdb()


        Dim CRM_AG As String = dictionary.GetItem("CRM_AG")
        Dim CRM_AP As String = dictionary.GetItem("CRM_AP")
        Dim CRM_ZM As String = dictionary.GetItem("CRM_ZM")
        Dim PARVW_ZM As String = dictionary.GetItem("PARVW_ZM")

        ' Both tables are cleared first, so calling this again replaces the request instead of
        ' appending to the previous one.
        allvisits_input.Clear()
        allvisits_output.Clear()

        DirectCast(allvisits_input.AddNew, simplestring).content = kunnr

        ' The start date reaches back visits_years whole years from today. A value of 2 sends the
        ' date two years before today, formatted as eight digits yyyyMMdd.
        Dim visit_begda As Date = Today.AddYears(-visits_years)
        DirectCast(allvisits_input.AddNew, simplestring).content = visit_begda.ToString("yyyyMMdd")

        ' A non-empty list in the user's configuration takes precedence; an empty string falls
        ' back to the single dictionary value. The same rule applies to the two blocks that
        ' follow.
        If myuser.mycisconfig.visitvkorglist <> "" Then
            DirectCast(allvisits_input.AddNew, simplestring).content = myuser.mycisconfig.visitvkorglist
        Else
            DirectCast(allvisits_input.AddNew, simplestring).content = dictionary.GetItem("VKORG")
        End If

        If myuser.mycisconfig.visitvtweglist <> "" Then
            DirectCast(allvisits_input.AddNew, simplestring).content = myuser.mycisconfig.visitvtweglist
        Else
            DirectCast(allvisits_input.AddNew, simplestring).content = dictionary.GetItem("VTWEG")
        End If

        If myuser.mycisconfig.visitspartlist <> "" Then
            DirectCast(allvisits_input.AddNew, simplestring).content = myuser.mycisconfig.visitspartlist
        Else
            DirectCast(allvisits_input.AddNew, simplestring).content = dictionary.GetItem("SPART")
        End If

        DirectCast(allvisits_input.AddNew, simplestring).content = CRM_AG
        DirectCast(allvisits_input.AddNew, simplestring).content = CRM_AP
        DirectCast(allvisits_input.AddNew, simplestring).content = CRM_ZM


        ' contact_ktaar_default is a comma list of code:text pairs. Only entries that split into
        ' exactly two parts contribute their code, and each code is followed by a comma. For
        ' example "A1:Phone,B2:Visit,C3" yields "A1,B2," with a trailing comma, and C3 is dropped.
        Dim ktaar_list As String = ""
        Dim ktaar_list_ar() As String = myuser.mycisconfig.contact_ktaar_default.Split(CChar(","))
        For Each ktaar_item As String In ktaar_list_ar
            Dim ktaar_item_ar() As String = ktaar_item.Split(CChar(":"))
            If ktaar_item_ar.Length = 2 Then
                ktaar_list &= ktaar_item_ar(0) & ","
            End If
        Next

        DirectCast(allvisits_input.AddNew, simplestring).content = ktaar_list


        ' The output table is parsed only after RfcExecuteDeferredCalls has run, with messages
        ' collected in rfcmessages.
        ic.RfcRequest("CIS.CUSTOMER_VISITS", "S", allvisits_input, allvisits_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        allvisitsdb.Clear()
        vpersons.Clear()

        ' v holds the most recent "V" record. The RE and OU lines that follow write into it, so
        ' they attach to whichever visit preceded them in the output.
        Dim v As customervisit = Nothing


        Dim line As simplestring
        For Each line In allvisits_output

            ' Each line's column 0 is the record tag, and tags not listed below are ignored.
            ' Columns up to 15 are indexed directly for V lines; only column 16 is checked against
            ' the array length.
            Dim ar() As String = line.content.Split(CChar(vbTab))
            Select Case ar(0).Trim

                Case "V"

                    v = DirectCast(allvisitsdb.AddNew, customervisit)
                    v.kunnr = kunnr
                    v.visitid = ar(1).Trim
                    v.ktaar = ar(2).Trim
                    v.vkorg = ar(3).Trim
                    v.vtweg = ar(4).Trim
                    v.spart = ar(5).Trim
                    ' vdateymd keeps the start date as yyyy-MM-dd text next to the Date value.
                    v.vdate = parseDate(ar(6))
                    v.vdateymd = v.vdate.ToString("yyyy-MM-dd")
                    v.vtime = parseTime(ar(7))
                    v.vdate2 = parseDate(ar(8))
                    v.vtime2 = parseTime(ar(9))
                    ' Times longer than five characters are cut to hours and minutes, for example
                    ' "14:30:00" becomes "14:30".
                    If v.vtime.Length > 5 Then v.vtime = v.vtime.Substring(0, 5)      ' hh:mm
                    If v.vtime2.Length > 5 Then v.vtime2 = v.vtime2.Substring(0, 5)

                    v.ktext = ar(10).Trim
                    v.ktexl = ar(11).Trim
                    v.ernam = ar(12).Trim
                    v.erdat = parseDate(ar(13))
                    v.ktast = ar(14).Trim

                    v.erpvbeln = ar(15).Trim

                    ' attachment_indicator
                    If ar.Length > 16 Then
                        ' Column 16 is optional. When it is "X" the visit gets an inline icon tag;
                        ' any other value clears the indicator.
                        Dim x As String = ar(16).Trim
                        If x = "X" Then
                            v.attachment_indicator = "<img style='vertical-align:middle;width:16px;height:16px;' "
                            v.attachment_indicator &= " src='../../../icons/icon_available.png'> </img>"
                        Else
                            v.attachment_indicator = ""
                        End If
                    End If

                Case "RE"

                    Dim ktaar As String = ar(2).Trim
                    Dim ktaer As String = ar(3).Trim

                    ' The subject is stored as column 2, a dot, then column 3: "01" and "05" give
                    ' "01.05". This is the same dotted key that build_visit_customizing writes
                    ' into visits_ktagr_tab.
                    v.ktagr = ktaar & "." & ktaer

                Case "OU"

                    Dim ktaar As String = ar(2).Trim
                    Dim ktaer As String = ar(3).Trim
                    ' Same dotted form as the subject, matching the keys that
                    ' build_visit_customizing writes into visits_ktaer_tab.
                    v.ktaer = ktaar & "." & ktaer


                Case "AP"

                    ' add a vperson

                    Dim vp As vperson = DirectCast(vpersons.AddNew, vperson)

                    ' Column 1 is the document number and columns 3 to 5 are partner, last name
                    ' and first name; column 2 is not read for person rows.
                    vp.vbeln = ar(1).Trim
                    ' Contact persons always get the literal function "AP";
                    ' build_dropdown_visits_parnr filters on this value.
                    vp.parvw = "AP"
                    vp.kunde = ar(3).Trim
                    vp.nachn = ar(4).Trim
                    vp.vorna = ar(5).Trim

                Case "ZM"

                    Dim vp As vperson = DirectCast(vpersons.AddNew, vperson)

                    vp.vbeln = ar(1).Trim
                    ' Unlike AP rows, this function comes from the PARVW_ZM dictionary entry,
                    ' which build_dropdown_visits_pernr compares against.
                    vp.parvw = PARVW_ZM
                    vp.kunde = ar(3).Trim
                    vp.nachn = ar(4).Trim
                    vp.vorna = ar(5).Trim

            End Select

        Next


        ' Persons are ordered by document, function and partner number, grouping each visit's
        ' partners together.
        vpersons.Sort("VBELN,PARVW,KUNDE")

        ' sort by date descending, time2
        allvisitsdb.Sort("vdate-,vtime2")

    End Sub


    ''' <summary>
    ''' Builds the dropdown of PARVW_ZM persons from vpersons. It deduplicates on kunde, keeping the
    ''' name from the first occurrence, and writes entries as "first last-&gt;kunde", sorted by
    ''' display text and joined with "|". Empty vpersons gives an empty string.
    ''' </summary>
    Public Sub build_dropdown_visits_pernr()

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each vp As vperson In vpersons
            If vp.parvw = dictionary.GetItem("PARVW_ZM") Then
                If Not values.Contains(vp.kunde) Then
                    values.Add(vp.kunde)
                    keys.Add(vp.vorna & " " & vp.nachn & "->" & vp.kunde)
                End If
            End If
        Next

        keys.Sort()

        dropdown_visits_pernr = String.Join("|", keys.ToArray)

    End Sub

    ''' <summary>
    ''' Same construction as build_dropdown_visits_pernr, but for rows whose function is the literal
    ''' "AP".
    ''' </summary>
    Public Sub build_dropdown_visits_parnr()

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each vp As vperson In vpersons
            If vp.parvw = "AP" Then
                If Not values.Contains(vp.kunde) Then
                    values.Add(vp.kunde)
                    keys.Add(vp.vorna & " " & vp.nachn & "->" & vp.kunde)
                End If
            End If
        Next

        keys.Sort()

        dropdown_visits_parnr = String.Join("|", keys.ToArray)

    End Sub

    Public Sub build_dropdown_visits_ernam()

        ' When user selection for visits is off, the dropdown string is emptied and nothing else
        ' is built.
        If Not myuser.mycisconfig.userselection_visits Then dropdown_visits_ernam = "" : Exit Sub


        ' One value per visit is collected, duplicates included, and the same list serves as both
        ' values and keys for build_dropdown.
        Dim values As New List(Of String)

        For Each v As customervisit In allvisitsdb
            values.Add(v.ernam)
        Next

        dropdown_visits_ernam = build_dropdown(values, values)

    End Sub

    ''' <summary>
    ''' Builds "text-&gt;key" entries from myvisit.ktaar_ddl, sorted by text so the display order is
    ''' alphabetical.
    ''' </summary>
    Public Sub build_dropdown_visits_ktaar()

        Dim keys As New List(Of String)

        For Each item As dropdownitem In myvisit.ktaar_ddl
            keys.Add(item.textfield & "->" & item.keyfield)
        Next

        keys.Sort()

        dropdown_visits_ktaar = String.Join("|", keys.ToArray)

    End Sub

    ' build visits subject and status table
    Public Sub build_dropdown_visits()

        ' Copies the subject, status and result customizing tables filled by
        ' build_visit_customizing into dropdownitem lists. Each list is cleared first, so repeated
        ' calls do not duplicate entries.
        visits_ktagr_ddl.Clear()
        Dim ktagr As tvc2t
        For Each ktagr In visits_ktagr_tab
            Dim item As dropdownitem = DirectCast(visits_ktagr_ddl.AddNew, dropdownitem)
            item.keyfield = ktagr.ktagr
            item.textfield = ktagr.vtext
        Next

        visits_ktast_ddl.Clear()
        Dim ktast As tvc3t
        For Each ktast In visits_ktast_tab
            ' Status rows without a text are left out of the status dropdown; subject and result
            ' rows are copied regardless of their text.
            If ktast.vtext <> "" Then
                Dim item As dropdownitem = DirectCast(visits_ktast_ddl.AddNew, dropdownitem)
                item.keyfield = ktast.ktast
                item.textfield = ktast.vtext
            End If
        Next


        visits_ktaer_ddl.Clear()
        Dim ktaer As tvc1t
        For Each ktaer In visits_ktaer_tab
            Dim item As dropdownitem = DirectCast(visits_ktaer_ddl.AddNew, dropdownitem)
            item.keyfield = ktaer.ktaer
            item.textfield = ktaer.vtext
        Next

    End Sub

    ''' <summary>
    ''' Fetches CRM activity customizing through CIS.CRM_ACTIVITY_CUST for the configured activity
    ''' types and rebuilds five tables from the tagged reply lines: ar, er, gr, st and it.
    ''' </summary>
    Public Sub build_visit_customizing()

        rfc_input.Clear()
        rfc_output.Clear()

        ' Parses the same code:text list as build_allvisitsdb, but trims each code and puts commas
        ' only between codes. For example "A1:Phone, B2:Visit" yields "A1,B2".
        Dim ktaar_list As String = ""
        Dim ktaar_list_ar() As String = myuser.mycisconfig.contact_ktaar_default.Split(CChar(","))
        For Each ktaar_item As String In ktaar_list_ar
            Dim ktaar_item_ar() As String = ktaar_item.Split(CChar(":"))
            If ktaar_item_ar.Length = 2 Then
                If ktaar_list <> "" Then
                    ktaar_list &= ","
                End If
                ktaar_list &= ktaar_item_ar(0).Trim
            End If
        Next

        DirectCast(rfc_input.AddNew, simplestring).content = ktaar_list
        ic.RfcRequest("CIS.CRM_ACTIVITY_CUST", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' All five target tables are cleared before parsing, so tags missing from the reply leave
        ' their table empty.
        visits_ktaar_tab.Clear()
        visits_ktaer_tab.Clear()
        visits_ktagr_tab.Clear()
        visits_ktast_tab.Clear()
        visits_ttxit_tab.Clear()

        Dim line As simplestring
        For Each line In rfc_output
            Dim ar() As String = line.content.Split(CChar(vbTab))
            Select Case ar(0).Trim

                Case "ar"
                    Dim row As tvkkt = DirectCast(visits_ktaar_tab.AddNew, tvkkt)
                    row.ktaar = ar(1).Trim                          ' KTAAR
                    row.vtext = ar(2).Trim                          ' VTEXT
                    row.kale = ar(3).Trim                   ' KALE

                Case "er"
                    Dim row As tvc1t = DirectCast(visits_ktaer_tab.AddNew, tvc1t)
                    ' The key is column 1, a dot, then column 2, the same shape as the ktaer that
                    ' OU lines set on visits.
                    row.ktaer = ar(1).Trim & "." & ar(2).Trim               ' KTAAR . KTAER
                    ' Text is "column 3: column 4" with leading colons and spaces removed. An
                    ' empty column 3 and "Meeting" give ": Meeting", which becomes "Meeting".
                    row.vtext = (ar(3).Trim & ": " & ar(4).Trim).TrimStart(CChar(":")).Trim
                    ' save CRM_SUBJECT_ER
                    dictionary.Insert("CRM_SUBJECT_ER", ar(5).Trim)

                Case "gr"
                    Dim row As tvc2t = DirectCast(visits_ktagr_tab.AddNew, tvc2t)
                    row.ktagr = ar(1).Trim & "." & ar(2).Trim
                    row.vtext = (ar(3).Trim & ": " & ar(4).Trim).TrimStart(CChar(":")).Trim
                    ' save CRM_SUBJECT_GR
                    dictionary.Insert("CRM_SUBJECT_GR", ar(5).Trim)

                Case "st"
                    Dim row As tvc3t = DirectCast(visits_ktast_tab.AddNew, tvc3t)
                    row.ktast = ar(1).Trim
                    row.vtext = ar(2).Trim

                Case "it"
                    Dim item As ttxit = DirectCast(visits_ttxit_tab.AddNew, ttxit)
                    ' Text ids are stamped with the session language and the fixed object
                    ' CRM_ORDERH.
                    item.tdspras = ic.Session.SAPLanguageInt
                    item.tdobject = "CRM_ORDERH"
                    item.tdid = ar(1).Trim
                    item.tdtext = ar(2).Trim

            End Select

        Next


    End Sub


    ''' <summary>
    ''' Turns the comma list in AUARTVA11LIST into "description-&gt;type" entries. For each type it
    ''' sets the key on one reused tvakt instance and reads it, then sorts the entries by
    ''' description. An empty list yields an empty dropdown string.
    ''' </summary>
    Public Sub build_dropdown_inquirytype()
        Dim tvakt As New tvakt

        Dim list As String = dictionary.GetItem("AUARTVA11LIST").Trim
        If list = "" Then
            dropdown_inquirytype = ""
        Else
            Dim ar() As String = list.Split(CChar(","))
            Dim keys As New List(Of String)
            For Each auart As String In ar
                tvakt.auart = auart
                tvakt.ic.DatabaseRead(True)
                keys.Add(tvakt.bezei & "->" & tvakt.auart)
            Next

            keys.Sort()

            dropdown_inquirytype = String.Join("|", keys.ToArray)

        End If
    End Sub


    ''' <summary>
    ''' Same lookup and format as build_dropdown_inquirytype, driven by AUARTVA21LIST.
    ''' </summary>
    Public Sub build_dropdown_offertype()
        Dim tvakt As New tvakt

        Dim list As String = dictionary.GetItem("AUARTVA21LIST").Trim
        If list = "" Then
            dropdown_offertype = ""
        Else
            Dim ar() As String = list.Split(CChar(","))
            Dim keys As New List(Of String)
            For Each auart As String In ar
                tvakt.auart = auart
                tvakt.ic.DatabaseRead(True)
                keys.Add(tvakt.bezei & "->" & tvakt.auart)
            Next

            keys.Sort()

            dropdown_offertype = String.Join("|", keys.ToArray)

        End If
    End Sub

    ''' <summary>
    ''' Same lookup and format as build_dropdown_inquirytype, driven by AUARTVA01LIST.
    ''' </summary>
    Public Sub build_dropdown_ordertype()
        Dim tvakt As New tvakt

        Dim list As String = dictionary.GetItem("AUARTVA01LIST").Trim
        If list = "" Then
            dropdown_ordertype = ""
        Else
            Dim ar() As String = list.Split(CChar(","))
            Dim keys As New List(Of String)
            For Each auart As String In ar
                tvakt.auart = auart
                tvakt.ic.DatabaseRead(True)
                keys.Add(tvakt.bezei & "->" & tvakt.auart)
            Next

            keys.Sort()

            dropdown_ordertype = String.Join("|", keys.ToArray)

        End If
    End Sub

    ' Sales document dropdown items

    Public Sub build_dropdown_inquiries_ernam()

        ' With user selection disabled, the dropdown is emptied and the filter is forced to the
        ' wildcard "*".
        If Not myuser.mycisconfig.userselection_inquiries Then dropdown_inquiries_ernam = "" : inquiries_ernam = "*" : Exit Sub   ' prepare for non config

        ' isselected starts true for the wildcard and becomes true if some inquiry's creator
        ' equals the current filter. Otherwise the filter is reset to "*" and filter_inquiries
        ' runs again, so the list is not filtered by a value the new dropdown no longer offers.
        Dim isselected As Boolean = (inquiries_ernam = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In allinquiries
            values.Add(o.ernam)
            keys.Add(o.ernam)
            If Not isselected Then
                If o.ernam = inquiries_ernam Then
                    isselected = True
                End If
            End If
        Next

        dropdown_inquiries_ernam = build_dropdown(values, keys)
        If Not isselected Then
            inquiries_ernam = "*"
            Me.filter_inquiries()
        End If

    End Sub

    Public Sub build_dropdown_inquiries_pernr()

        ' Values are personnel numbers while keys are their names, so the dropdown shows names but
        ' filters on numbers.
        If Not myuser.mycisconfig.userselection_inquiries Then dropdown_inquiries_pernr = "" : inquiries_pernr = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (inquiries_pernr = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In allinquiries
            values.Add(o.pernr)
            keys.Add(o.pernrname)
            If Not isselected Then
                If o.pernr = inquiries_pernr Then
                    isselected = True
                End If
            End If
        Next

        dropdown_inquiries_pernr = build_dropdown(values, keys)
        If Not isselected Then
            inquiries_pernr = "*"
            Me.filter_inquiries()
        End If

    End Sub


    Public Sub build_dropdown_newinquiries_ernam()

        ' Works like the inquiry creator dropdown but over newinquiriesdb; a stale filter triggers
        ' read_newinquiries instead of a filter call.
        If Not myuser.mycisconfig.userselection_inquiries Then dropdown_newinquiries_ernam = "" : newinquiries_ernam = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (newinquiries_ernam = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In newinquiriesdb
            values.Add(o.ernam)
            keys.Add(o.ernam)
            If Not isselected Then
                If o.ernam = newinquiries_ernam Then
                    isselected = True
                End If
            End If
        Next

        dropdown_newinquiries_ernam = build_dropdown(values, keys)
        If Not isselected Then
            newinquiries_ernam = "*"
            Me.read_newinquiries()
        End If

    End Sub

    Public Sub build_dropdown_newinquiries_pernr()

        ' Gated by pernrselection_inquiries rather than userselection_inquiries, unlike the
        ' new-inquiry creator dropdown.
        If Not myuser.mycisconfig.pernrselection_inquiries Then dropdown_newinquiries_pernr = "" : newinquiries_pernr = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (newinquiries_pernr = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In newinquiriesdb
            values.Add(o.pernr)
            keys.Add(o.pernrname)
            If Not isselected Then
                If o.pernr = newinquiries_pernr Then
                    isselected = True
                End If
            End If
        Next

        dropdown_newinquiries_pernr = build_dropdown(values, keys)
        If Not isselected Then
            newinquiries_pernr = "*"
            Me.read_newinquiries()
        End If

    End Sub

    Public Sub build_dropdown_newoffers_ernam()

        ' Same pattern over newoffersdb; a filter value not found among the offers resets to "*"
        ' and re-runs read_newoffers.
        If Not myuser.mycisconfig.userselection_offers Then dropdown_newoffers_ernam = "" : newoffers_ernam = "*" : Exit Sub

        Dim isselected As Boolean = (newoffers_ernam = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In newoffersdb
            values.Add(o.ernam)
            keys.Add(o.ernam)
            If Not isselected Then
                If o.ernam = newoffers_ernam Then
                    isselected = True
                End If
            End If
        Next

        dropdown_newoffers_ernam = build_dropdown(values, keys)
        If Not isselected Then
            newoffers_ernam = "*"
            Me.read_newoffers()
        End If

    End Sub

    Public Sub build_dropdown_newoffers_pernr()

        ' Gated by pernrselection_offers; values are personnel numbers and keys their names, as in
        ' the inquiry version.
        If Not myuser.mycisconfig.pernrselection_offers Then dropdown_newoffers_pernr = "" : newoffers_pernr = "*" : Exit Sub

        Dim isselected As Boolean = (newoffers_pernr = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In newoffersdb
            values.Add(o.pernr)
            keys.Add(o.pernrname)
            If Not isselected Then
                If o.pernr = newoffers_pernr Then
                    isselected = True
                End If
            End If
        Next

        dropdown_newoffers_pernr = build_dropdown(values, keys)
        If Not isselected Then
            newoffers_pernr = "*"
            Me.read_newoffers()
        End If

    End Sub


    Public Sub build_dropdown_offers_ernam()

        ' Checks the current creator filter against alloffers; when it is absent, the filter
        ' resets to "*" and filter_offers is run again.
        If Not myuser.mycisconfig.userselection_offers Then dropdown_offers_ernam = "" : offers_ernam = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (offers_ernam = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In alloffers
            values.Add(o.ernam)
            keys.Add(o.ernam)
            If Not isselected Then
                If o.ernam = offers_ernam Then
                    isselected = True
                End If
            End If
        Next

        dropdown_offers_ernam = build_dropdown(values, keys)
        If Not isselected Then
            offers_ernam = "*"
            Me.filter_offers()
        End If

    End Sub

    Public Sub build_dropdown_offers_pernr()

        ' Personnel-number variant for alloffers; a stale number resets to "*" and re-runs
        ' filter_offers.
        If Not myuser.mycisconfig.userselection_offers Then dropdown_offers_pernr = "" : offers_pernr = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (offers_pernr = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In alloffers
            values.Add(o.pernr)
            keys.Add(o.pernrname)
            If Not isselected Then
                If o.pernr = offers_pernr Then
                    isselected = True
                End If
            End If
        Next

        dropdown_offers_pernr = build_dropdown(values, keys)
        If Not isselected Then
            offers_pernr = "*"
            Me.filter_offers()
        End If

    End Sub


    Public Sub build_dropdown_orders_ernam()

        ' Creator dropdown for allorders; a filter value that no order carries resets to "*" and
        ' re-runs filter_orders.
        If Not myuser.mycisconfig.userselection_orders Then dropdown_orders_ernam = "" : orders_ernam = "*" : Exit Sub   ' prepare for non config

        Dim isselected As Boolean = (orders_ernam = "*")

        Dim values As New List(Of String)
        Dim keys As New List(Of String)

        For Each o As order In allorders
            values.Add(o.ernam)
            keys.Add(o.ernam)
            If Not isselected Then
                If o.ernam = orders_ernam Then
                    isselected = True
                End If
            End If
        Next

        dropdown_orders_ernam = build_dropdown(values, keys)
        If Not isselected Then
            orders_ernam = "*"
            Me.filter_orders()
        End If

    End Sub


    ' customer
    Public Sub build_all_producttypes()

        ' Fills all_producttypes with key and text pairs for table T179T. A language-specific
        ' folder cache entry is used first; only when the import fails does it call
        ' CIS.CUSTOMER_PRODUCTTYPES, sort the rows by text and export them for later calls.
        all_producttypes.Clear()

        Dim table As String = "T179T"
        ' The key includes the session language, so each language has its own cache entry, for
        ' example "producttypes.T179T.EN".
        Dim cachekey As String = "producttypes." & table & "." & ic.Session.Language

        ' A successful import ends the method early, so the RFC and the sort below run only when
        ' the cache has no usable entry.
        If s10foldercache.Import(all_producttypes, cachekey) = True Then Exit Sub

        rfc_input.Clear()
        rfc_output.Clear()
        DirectCast(rfc_input.AddNew, simplestring).content = table
        ic.RfcRequest("CIS.CUSTOMER_PRODUCTTYPES", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim line As simplestring
        For Each line In rfc_output
            Dim ar() As String = line.content.Split(CChar(vbTab))
            Dim keyfield As String = ar(0).Trim
            Dim textfield As String = ar(1).Trim
            Dim item As dropdownitem = DirectCast(all_producttypes.AddNew, dropdownitem)
            item.keyfield = keyfield
            item.textfield = textfield
        Next

        all_producttypes.Sort("textfield")

        s10foldercache.Export(all_producttypes, cachekey)

        rfc_output.Clear()
        rfc_output.Clear()

    End Sub

    ''' <summary>
    ''' Lists only product types that appear in some customer's product revenue, across both
    ''' customer lists. Entries keep the text order of all_producttypes, which
    ''' build_all_producttypes must have filled; types missing from that list do not appear.
    ''' </summary>
    Public Sub build_dropdown_producttype()

        Dim keys As New List(Of String)
        ' The dictionary is used as a set of distinct product types, and its Boolean values are
        ' never read.
        Dim produkttypes As New Dictionary(Of String, Boolean)

        For Each mycustomer As mycustomer In mycustomers_all
            For Each p As prodrevenue In mycustomer.prodrev
                If Not produkttypes.ContainsKey(p.prodtype) Then
                    produkttypes.Add(p.prodtype, True)
                End If
            Next
        Next

        For Each mycustomer As mycustomer In mycustomers_performance_all
            For Each p As prodrevenue In mycustomer.prodrev
                If Not produkttypes.ContainsKey(p.prodtype) Then
                    produkttypes.Add(p.prodtype, True)
                End If
            Next
        Next

        ' Iterating all_producttypes rather than the collected set gives display texts and the
        ' text-sorted order without sorting again.
        For Each item As dropdownitem In all_producttypes
            If produkttypes.ContainsKey(item.keyfield) Then
                keys.Add(item.textfield & "->" & item.keyfield)
            End If
        Next

        dropdown_producttype = String.Join("|", keys.ToArray)

    End Sub

#End Region

End Class
