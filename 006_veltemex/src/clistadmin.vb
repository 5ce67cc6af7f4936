' Loads reference data for customer lists by sending RFC requests through ic and parsing the
' tab-separated rows that come back into inherited collections such as clists, genrules,
' classattributes, ddfields and partnerroles. Every build method clears and reuses the same
' rfc_input and rfc_output folders, so each one must finish reading rfc_output before another
' request starts. build_clists works in three steps: it queues a deferred request, runs all queued
' calls in one execution, and then parses the result. validate_clist and read_clist follow a chain
' of lists where each is based on another, regenerating a stale list on the server before
' import_clist reads its contents.
Imports NormeLor
Imports guinet
Imports System.Text

Public Class clistadmin
    Inherits S10_clistadmin


    '-----------------------------------------------------------------------------------------------'
    ' Build all customer lists used in the application.                                             '
    ' This code is executed once when the application starts                                        '
    ' It bundles all necessary SAP requests and postpones parsing the answer until all transactions '
    ' have been executed in a single roundtrip. It then continues with the parse process.           '
    '-----------------------------------------------------------------------------------------------'
    Sub build_clists()
        Me.build_clists_prepare(rfc_input, rfc_output)
        ' build_clists_final reads rfc_output, so it must run after this execution and not
        ' straight after the prepare step.
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Me.build_clists_final(rfc_input, rfc_output)
    End Sub


    '--------------------------------------------------------------------------------------------'
    ' Prepare SAP request. Make RFC call by passing the rfc_input collection and the            '
    ' rfc_output collection.                                                                     '
    ' It's important to pass clists as the IDENTIFIER so that deferred processing will work     '
    '--------------------------------------------------------------------------------------------'
    Sub build_clists_prepare(ByVal rfc_input As Folder, ByVal rfc_output As Folder)
        rfc_input.Clear()
        rfc_output.Clear()
        ' clists is emptied here, before the request is queued, so a repeated build replaces the
        ' lists instead of appending to them.
        clists.Clear()
        ' The request is only queued at this point, and rfc_output stays unfilled until
        ' build_clists runs the deferred calls.
        ic.RfcRequest("CIS.CLIST_LIST_ALL", "S", rfc_input, rfc_output, True, "clists")
    End Sub

    '--------------------------------------------------------------------------------------------'
    ' Continue parsing of SAP RFC Call.
    ' Delete input and output collection after finishing.
    ' Executed after call to S10 by framework                                                    '
    '--------------------------------------------------------------------------------------------'
    Sub build_clists_final(ByVal rfc_input As Folder, ByVal rfc_output As Folder)
        ' Each output row describes one list as ten tab-separated fields in a fixed order, and a
        ' row with fewer fields fails at the tokens index.
        For Each line As simplestring In rfc_output
            Dim tokens() As String = line.content.Split(vbTab)
            Dim newclist As clist = clists.AddNew()
            newclist.id = tokens(0).Trim
            newclist.title = tokens(1).Trim
            newclist.authorization = tokens(2).Trim
            newclist.peruser = tokens(3).Trim
            newclist.cuser = tokens(4).Trim
            newclist.cdate = parseDate(tokens(5).Trim())
            newclist.uuser = tokens(6).Trim
            newclist.udate = parseDate(tokens(7).Trim())
            newclist.active = tokens(8).Trim
            newclist.tileactive = tokens(9).Trim
        Next
        rfc_input.Clear()
        rfc_output.Clear()

        ' Finally, sort lists
        sort_clists()
    End Sub

    Sub sort_clists()
        ' An empty sort key falls back to "id", so the lists always end up in a defined order.
        If (clists_sort = "") Then clists_sort = "id"
        clists.Sort(clists_sort)
    End Sub

    ''' <summary>
    ''' Seven fixed keys are added in this order, and genrules is not cleared here, so each call
    ''' appends seven more entries.
    ''' </summary>
    Sub build_genrules()
        genrules_add("ALWAYS")
        genrules_add("HOUR")
        genrules_add("DAY")
        genrules_add("WEEK")
        genrules_add("MONTH")
        genrules_add("REQUEST")
        genrules_add("UPLOAD")
    End Sub

    Sub genrules_add(ByVal key As String)
        Dim newgenrule As dropdownitem = genrules.AddNew()
        newgenrule.keyfield = key
        ' The display text is looked up from the key, e.g. "DAY" reads message
        ' "TEXTSTRING_GENRULE_DAY".
        newgenrule.textfield = ic.MessageText("TEXTSTRING_GENRULE_" + key)
    End Sub

    Sub build_classattributes()
        classattributes.Clear()

        Dim attributes As String = mys10cis.myuser.mycisconfig.search_attributes.Trim.ToUpper
        ' An empty configuration leaves classattributes empty, because it was already cleared
        ' above.
        If (attributes = "") Then Exit Sub
        ' Entries are trimmed after the split, e.g. "COLOR, SIZE" sends "COLOR" and "SIZE".
        Dim attrlist() As String = attributes.Split(",")
        For Each atext As String In attrlist
            ' Each entry makes its own RFC call and appends its rows to classattributes, and an
            ' entry left empty by adjacent commas is still sent as an empty attribute.
            build_classattribute_single(atext.Trim)
        Next
    End Sub

    ''' <summary>
    ''' Copies the distinct atinn values from classattributes into the ten slots clattr0 to clattr9,
    ''' in order of first appearance.
    ''' </summary>
    Sub build_clattr()
        clattr0 = ""
        clattr1 = ""
        clattr2 = ""
        clattr3 = ""
        clattr4 = ""
        clattr5 = ""
        clattr6 = ""
        clattr7 = ""
        clattr8 = ""
        clattr9 = ""

        For Each [myclass] As clistcla In classattributes
            Select Case [myclass].atinn
                ' Skips a value that is already in a slot, and also skips an empty atinn, because
                ' an empty slot matches it.
                Case clattr0, clattr1, clattr2, clattr3, clattr4, clattr5, clattr6, clattr7, clattr8, clattr9
                Case Else
                    ' Matching against "" picks the first slot that is still empty, e.g. atinn
                    ' values A, B, A, C give clattr0=A, clattr1=B, clattr2=C, and once all ten
                    ' slots are full, further values are dropped.
                    Select Case ""
                        Case clattr0 : clattr0 = [myclass].atinn
                        Case clattr1 : clattr1 = [myclass].atinn
                        Case clattr2 : clattr2 = [myclass].atinn
                        Case clattr3 : clattr3 = [myclass].atinn
                        Case clattr4 : clattr4 = [myclass].atinn
                        Case clattr5 : clattr5 = [myclass].atinn
                        Case clattr6 : clattr6 = [myclass].atinn
                        Case clattr7 : clattr7 = [myclass].atinn
                        Case clattr8 : clattr8 = [myclass].atinn
                        Case clattr9 : clattr9 = [myclass].atinn
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Does not clear classattributes, so rows for several attributes accumulate, and each returned
    ''' row is tagged with the requested attribute in atext.
    ''' </summary>
    Sub build_classattribute_single(ByVal attribute As String)
        rfc_input.Clear()
        rfc_output.Clear()

        Dim line0 As simplestring = rfc_input.AddNew()
        line0.content = attribute
        ic.RfcRequest("CIS.CHARACTERISTICS_READ2", "S", rfc_input, rfc_output)

        For Each line As simplestring In rfc_output
            ' Each row carries five tab-separated fields, which are stored in this order.
            Dim tokens() As String = line.content.Split(vbTab)
            Dim newobj As clistcla = classattributes.AddNew()
            newobj.atext = attribute
            newobj.atinn = tokens(0).Trim
            newobj.atbez = tokens(1).Trim
            newobj.atzhl = tokens(2).Trim
            newobj.atwrt = tokens(3).Trim
            newobj.atwtb = tokens(4).Trim
        Next
    End Sub

    Sub build_ddfields()
        ddfields.Clear()
        rfc_input.Clear()
        rfc_output.Clear()

        Dim line0 As simplestring = rfc_input.AddNew()
        line0.content = "KNA1"
        line0 = rfc_input.AddNew()
        line0.content = "KNB1"
        line0 = rfc_input.AddNew()
        line0.content = "KNVV"
        line0 = rfc_input.AddNew()
        line0.content = "BUT000"
        ' The four table names above go in as separate input lines, and each returned row supplies
        ' a field name, its text and its table.
        ic.RfcRequest("CIS.CLIST_DDFIELDS", "S", rfc_input, rfc_output)

        For Each line As simplestring In rfc_output
            Dim tokens() As String = line.content.Split(vbTab)
            Dim newobj As clistddfield = ddfields.AddNew()
            newobj.fieldname = tokens(0).Trim
            newobj.fieldtext = tokens(1).Trim
            newobj.entitytab = tokens(2).Trim
        Next
        ddfields.Sort("fieldtext")
    End Sub

    ''' <summary>
    ''' The three dictionary values are sent as three input lines in this order, and the returned
    ''' roles are sorted by parvw.
    ''' </summary>
    Sub build_partnerroles()
        partnerroles.Clear()
        rfc_input.Clear()
        rfc_output.Clear()

        Dim line0 As simplestring = rfc_input.AddNew()
        line0.content = dictionary.GetItem("VKORG")
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("VTWKU")
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("SPAKU")
        ic.RfcRequest("CIS.CLIST_PARTNERROLES", "S", rfc_input, rfc_output)

        For Each line As simplestring In rfc_output
            Dim tokens() As String = line.content.Split(vbTab)
            Dim newobj As tpart = partnerroles.AddNew()
            newobj.parvw = tokens(0).Trim
            newobj.vtext = tokens(1).Trim
        Next
        partnerroles.Sort("parvw")
    End Sub

    ''' <summary>
    ''' Builds an HTML table with one row per returned field and stores it in ddsample_html instead
    ''' of returning it, and no output rows yields just "&lt;table&gt;&lt;/table&gt;".
    ''' </summary>
    Sub build_ddsample_html()
        Dim strb As StringBuilder = New StringBuilder
        rfc_input.Clear()
        rfc_output.Clear()
        Dim line0 As simplestring = rfc_input.AddNew()
        line0.content = ddsamplefname
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("BUKRS")
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("VKORG")
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("VTWKU")
        line0 = rfc_input.AddNew()
        line0.content = dictionary.GetItem("SPAKU")
        ic.RfcRequest("CIS.CLIST_DDSAMPLEVALUES", "S", rfc_input, rfc_output)

        strb.Append("<table>")

        For Each line As simplestring In rfc_output
            Dim tokens() As String = line.content.Split(vbTab)
            Dim fieldname As String = tokens(0).Trim
            Dim value As String = tokens(1).Trim
            Dim fieldtext As String = tokens(2).Trim
            Dim valuetext As String = tokens(3).Trim
            strb.Append("<tr>")
            ' Every value is HtmlEncoded, so characters such as < or & from the server appear as
            ' text rather than markup.
            strb.Append("<td style='width:200px; padding:2px;'>" + System.Net.WebUtility.HtmlEncode(fieldname) + "</td>")
            strb.Append("<td style='width:80px; padding:2px;'>" + System.Net.WebUtility.HtmlEncode(value) + "</td>")
            strb.Append("<td style='width:100px; padding:2px;'>" + System.Net.WebUtility.HtmlEncode(fieldtext) + "</td>")
            strb.Append("<td style='width:300px; padding:2px;'>" + System.Net.WebUtility.HtmlEncode(valuetext) + "</td>")
            strb.Append("</tr>")
        Next

        strb.Append("</table>")
        ddsample_html = strb.ToString
    End Sub

    '-----------------------------------------------------------------------------------'
    ' Check whether cached customer list is up-to-date. If not, regenerate from search  '
    '-----------------------------------------------------------------------------------'

    Sub validate_clist(ByVal id As String, ByRef basedonmycustomers As Boolean, ByRef regenerate As Boolean, ByVal level As Integer)

        ' level grows by one for each base list followed, and more than 100 steps is reported as a
        ' cyclic definition.
        If level > 100 Then ic.ErrorMessage("", "Cyclic definition of customer list " + id)

        ' Reserved clists
        If id = "=MC" Then
            ' "=MC" is answered locally with no server call, and it sets only basedonmycustomers
            ' while leaving regenerate unchanged.
            basedonmycustomers = True
            Exit Sub
        End If

        rfc_input.Clear()
        rfc_output.Clear()

        Dim line As simplestring

        ' command to SAP
        line = rfc_input.AddNew()
        line.content = id
        ic.RfcRequest("CIS.CLIST_CHECK_GENERATION", "S", rfc_input, rfc_output)

        ' Both answers are copied into locals before the recursive call below, because that call
        ' clears and reuses rfc_output; row 0 holds the base list id (empty if none) and row 1
        ' holds "OK" when the cache is current.
        Dim basedon As String
        Dim validated As Boolean = False
        line = rfc_output(0)
        basedon = line.content.Trim

        line = rfc_output(1)
        validated = (line.content.Trim = "OK")

        ' Now check whether generation is required
        ' Generate: a) search is changed
        '           b) clist is changed
        '           c) cache has expired

        If basedon <> "" Then validate_clist(basedon, basedonmycustomers, regenerate, level + 1)

        ' regenerate is passed ByRef through the recursion, so if any base list further down
        ' needed regeneration, this list is regenerated too, even when its own answer is OK.
        If validated = False Then regenerate = True
        If regenerate = False Then Exit Sub

        ' Regenerate is required - first get the new content.

        Dim newcontent As New List(Of String)
        ' The base list was validated above, so this reads its refreshed customers, and without a
        ' base only the header lines are sent.
        If basedon <> "" Then newcontent = import_clist(basedon)

        ' AND SAVE COMPLETELY NEW MASTERLIST
        rfc_input.Clear()
        rfc_output.Clear()

        ' The request is the id, then six dictionary values in fixed order, then one line per
        ' customer, e.g. a base list with 2 customers gives 9 input lines.
        line = rfc_input.AddNew()
        line.content = id
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("VISS001")
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("BUKRS")
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("VKORG")
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("VTWKU")
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("VTWEG")
        line = rfc_input.AddNew()
        line.content = dictionary.GetItem("SPAKU")

        For Each kunnr As String In newcontent
            line = rfc_input.AddNew()
            line.content = kunnr
        Next

        ic.RfcRequest("CIS.CLIST_GENERATE", "S", rfc_input, rfc_output)
    End Sub


    '-----------------------------------------------------------------------------------'
    ' Read contents of ID. When retrieving, check whether generation is required.       '
    ' If yes, first generate list, then return contents of updated list.                '
    '-----------------------------------------------------------------------------------'

    Function read_clist(ByVal id As String, ByRef basedonmycustomers As Boolean) As List(Of String)

        ' regenerate starts as False and level as 0 (False converts to 0), and import_clist then
        ' reads the list as it stands after any regeneration.
        validate_clist(id, basedonmycustomers, False, False)
        Return import_clist(id)
    End Function


    '-----------------------------------------------------------------------------------'
    ' Import customer kunnr into list. Don't check cache or anything.
    '-----------------------------------------------------------------------------------'
    Function import_clist(id As String) As List(Of String)

        ' Reserved clists
        If id = "=MC" Then
            Dim myresult As New List(Of String)
            ' With no customers loaded, one fixed placeholder entry is returned, so the "=MC"
            ' result is never empty.
            If mys10cis.mycustomers_all_start.Count = 0 Then
                myresult.Add("??????????")
            Else
                For Each kunnr As mycustomer In mys10cis.mycustomers_all_start
                    myresult.Add(kunnr.kunnr)
                Next
            End If
            Return myresult
        End If

        rfc_input.Clear()
        rfc_output.Clear()

        Dim line0 As simplestring

        ' command to SAP
        line0 = rfc_input.AddNew()
        line0.content = id
        ic.RfcRequest("CIS.CLIST_READ_CONTENT", "S", rfc_input, rfc_output)

        Dim result As New List(Of String)

        ' Each output row is one customer number, trimmed and kept in server order, with no
        ' duplicate check.
        For Each kunnr As simplestring In rfc_output
            result.Add(kunnr.content.Trim)
        Next

        Return result
    End Function


End Class
