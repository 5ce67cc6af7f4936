' Builds the customer-related display data for this partial class from the loaded customer record,
' the history slot, user configuration and remote-call output. It produces a pipe-joined history
' entry, favourites parsed back from the history, a sorted customer dropdown string, HTML
' condition tables, sales statistic rows, notification lists, a cached data-element text table and
' a de-duplicated list of responsible persons. Most builders clear a target collection first and
' then refill it by parsing tab- or pipe-separated lines at fixed positions. Each ic.RfcRequest is
' followed by ic.RfcExecuteDeferredCalls before the output collection is read. Three shared
' functions call optional add-on methods by reflection, passing the dictionary and a ByRef value
' that the add-on may replace.
Imports NormeLor

Partial Public Class veltemex
    Inherits S10_veltemex

    ''' <summary>
    ''' Shared target object handed to MethodInfo.Invoke by MySales, MyPerformanceSales and
    ''' MyAdmlist.
    ''' </summary>
    Private Shared addoncis As Object
    '----------------------------------------
    Sub build_kunnr_history_info()
        ' An empty customer clears the history entry. A missing or mismatched sapkna1 exits
        ' instead and leaves the previous kunnr_history_info unchanged.
        If kunnr = "" Then kunnr_history_info = "" : Exit Sub
        If sapkna1 Is Nothing OrElse sapkna1.kunnr <> kunnr Then
            Exit Sub
        End If
        Dim land1 As String = sapkna1.land1
        ' When the country key is linked to a t005 record, its landx text replaces the raw key in
        ' the last field.
        If sapkna1.Slot.land1.Link IsNot Nothing Then
            land1 = CType(sapkna1.Slot.land1.Link, t005).landx
        End If
        ' The five fields must stay in this order, because build_favorites keeps only entries that
        ' split into exactly five parts. A name containing "|" makes the entry unreadable there.
        kunnr_history_info = sapkna1.kunnr & "|" & sapkna1.name1 & "|" & sapkna1.pstlz & "|" & sapkna1.ort01 & "|" & land1
    End Sub
    Sub build_myuser()
        myuser = ic.ClassRep("user")
    End Sub
    Sub build_favorites()
        Dim j As Integer = 0
        favorites.Clear()
        ' The loop reads kunnr_history_info after each call, so FromHistory is expected to load
        ' entry j into it. The loop ends when FromHistory returns False.
        While Slot.kunnr_history.FromHistory(j, kunnr_history_info)
            Dim s() As String = kunnr_history_info.Split(CChar("|"))
            ' Entries without exactly five parts, or with a blank customer number, are skipped,
            ' but j still advances to the next entry.
            If s.Length = 5 AndAlso s(0).Trim <> "" Then
                Dim myfav As history_kna1 = favorites.AddNew
                myfav.kunnr = s(0)
                myfav.name1 = s(1)
                myfav.pstlz = s(2)
                myfav.ort01 = s(3)
                myfav.landx = s(4)
            End If
            j += 1
        End While
        ' Reloads entry 0, so kunnr_history_info ends up holding the first history entry rather
        ' than the last one read in the loop.
        Slot.kunnr_history.FromHistory(0, kunnr_history_info)
    End Sub
    Sub build_dropdown_kunnr_all()
        ' When the search tab is disabled, the method exits and dropdown_kunnr_all keeps its
        ' previous value.
        If myuser.mycisconfig.tab_suche = False Then Exit Sub
        build_mycustomers_all()
        Dim ll As New List(Of String)
        For Each a As mycustomer In mycustomers_all
            ' Name comes first so that the sort below orders by name, then postal code and city.
            ' Leading zeros are stripped from the customer number, so "0000012345" becomes
            ' "12345".
            ll.Add(a.name1 & vbTab & a.pstlz & vbTab & a.ort01 & vbTab & a.name2 & vbTab & a.name3 & vbTab & a.kunnr.TrimStart("0"c))
        Next
        ' Sorts whole tab-joined lines, which is why the fields are re-split afterwards by
        ' position.
        ll.Sort()
        Dim b As New System.Text.StringBuilder
        For Each x As String In ll
            Dim s() As String = x.Split(CChar(vbTab))
            Dim name1 As String = s(0)
            Dim pstlz As String = s(1)
            Dim ort01 As String = s(2)
            Dim name2 As String = s(3)
            Dim name3 As String = s(4)
            Dim kunnr As String = s(5)
            Dim description As String = name1
            If name2 <> "" Then description += " / " + name2
            If name3 <> "" Then description += " / " + name3
            ' Each entry is "display->value|". For example, customer 12345 with name1 "Alpha",
            ' name2 "Beta", postal code 10115 and city "City" gives "12345 Alpha / Beta,  10115
            ' City->12345|". The last entry also ends with "|".
            b.Append(kunnr & " " & description & ",  " & pstlz & " " & ort01 & "->" & kunnr & "|")
        Next
        dropdown_kunnr_all = b.ToString
    End Sub
    '----------------------------------------
    Sub build_htmlbasic()
        ' With no condition rows, htmlbasic becomes a single indented italic message and no table
        ' is built.
        If report_output_basic.Count = 0 Then
            htmlbasic = "<br><i>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & ic.MessageText("TEXTSTRING_KEINE_KONDITIONEN") & "</i>"
            Exit Sub
        End If
        htmlbasic = ""
        Dim keyvalid As String = ic.MessageText("TEXTSTRING_GUELTIG_AB").ToLower
        For Each a As simplestring In report_output_basic
            ' Strips the leading pipe so the first field is not empty. A trailing pipe still
            ' yields an empty last field, so "|A|B|" becomes A, B and "".
            Dim fields() As String = a.content.Trim.TrimStart("|"c).Split(CChar("|"))
            ' Lines with eight or fewer fields are not rendered.
            If fields.Length <= 8 Then Continue For
            ' Lines with more than twelve fields keep only the first twelve, at indices 0 to 11.
            If fields.Length > 12 Then ReDim Preserve fields(11)
            ' A line containing the localized "valid from" text, compared in lower case, closes
            ' any open table and starts a new one, with that line as its header row.
            If a.content.ToLower.Contains(keyvalid) Then
                If htmlbasic <> "" Then htmlbasic = htmlbasic & "</table>"
                htmlbasic = htmlbasic & "<table class='colhead01' cellspacing='0' style='padding:0px;border-width:0px;width:860px;margin-top:20px;'>"
                htmlbasic = htmlbasic & "<tr>"
                Dim h1 As Boolean = True
                For Each ff As String In fields
                    ' Only the first cell gets the 47px left indent. The flag is reset for every
                    ' row.
                    If h1 Then
                        htmlbasic = htmlbasic & "<td style='padding-left:47px; '>"
                        h1 = False
                    Else
                        htmlbasic = htmlbasic & "<td>"
                    End If
                    htmlbasic = htmlbasic & ff
                    htmlbasic = htmlbasic & "</td>"
                Next
                htmlbasic = htmlbasic & "</tr>"
            Else
                htmlbasic = htmlbasic & "<tr  style='color:#404040;  background-color:white;' >"
                Dim h1 As Boolean = True
                For Each ff As String In fields
                    If h1 Then
                        htmlbasic = htmlbasic & "<td  style='padding-top:4px;padding-left:47px;color:#404040;  background-color:white;' >"
                        h1 = False
                    Else
                        htmlbasic = htmlbasic & "<td style='padding-top:4px;'>"
                    End If
                    htmlbasic = htmlbasic & ff
                    htmlbasic = htmlbasic & "</td>"
                Next
                htmlbasic = htmlbasic & "</tr>"
            End If
        Next
        ' Closes the last table that was opened.
        htmlbasic = htmlbasic & "</table>"
    End Sub
    '----------------------------------------
    Sub build_stats001()
        stats001.Clear()
        Dim name As String = ""
        Dim myvalue As s001display
        Dim waers As String = dictionary.GetItem("CONFIG_DEFAULT_WAERS")
        For Each a As simplestring In stats001_output
            Dim fields() As String = a.content.Split(CChar(vbTab))
            ' Fields 0 to 2 are skipped. Each line then holds three groups of five values: order
            ' value at 3–7, sales at 8–12 and item count at 13–17.
            Dim pos As Integer = 3
            If myuser.mycisconfig.snnn_orderentry Then 'Auftragswert netto
                myvalue = stats001.AddNew
                ' A factor of "1" selects the alternative message key. Both keys receive the
                ' currency as their argument.
                If myuser.mycisconfig.snnn_factor = "1" Then
                    myvalue.text = ic.MessageText("TEXTSTRING_AUFTRAGSWERT_TNETTO_1", waers)
                Else
                    myvalue.text = ic.MessageText("TEXTSTRING_AUFTRAGSWERT_TNETTO", waers)
                End If
                myvalue.waers = waers
                myvalue.statsalestype = "AE"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                ' A disabled group still advances pos by five, so the later groups stay aligned.
                ' For example, with only sales enabled, pos jumps from 3 to 8 and reads fields 8
                ' to 12.
                pos += 5
            End If
            If myuser.mycisconfig.snnn_sales Then 'Umsatz netto
                myvalue = stats001.AddNew
                If myuser.mycisconfig.snnn_factor = "1" Then
                    myvalue.text = ic.MessageText("TEXTSTRING_UMSATZ_TNETTO_1", waers)
                Else
                    myvalue.text = ic.MessageText("TEXTSTRING_UMSATZ_TNETTO", waers)
                End If
                myvalue.waers = waers
                myvalue.statsalestype = "UM"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                pos += 5
            End If
            If myuser.mycisconfig.snnn_ordercount Then
                myvalue = stats001.AddNew
                myvalue.text = ic.MessageText("TEXTSTRING_POSITIONEN_ANZAHL")
                myvalue.waers = waers
                myvalue.statsalestype = "PA"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                pos += 5
            End If
        Next
    End Sub
    '----------------------------------------
    Sub build_allviqmel()
        allviqmel.Clear()
        Dim kvgr1desc As String = ""
        Dim lastroot As String = ""
        For Each a As simplestring In viqmel_output
            ' Every line needs at least 18 tab-separated fields at fixed positions 0 to 17; a
            ' shorter line makes the indexing throw.
            Dim s() As String = a.content.Split(CChar(vbTab))
            Dim myvr As viqmel = allviqmel.AddNew
            myvr.qmnum = s(0).Trim
            myvr.qmdat = parseDate(s(1).Trim)
            myvr.qmtxt = s(2).Trim
            myvr.mymatnr = s(3).Trim
            myvr.mykdauf = s(4).Trim
            myvr.priok = s(5).Trim
            myvr.rkmng = decparse(s(6).Trim)
            myvr.mymgein = s(7).Trim
            myvr.mystatus = s(8).Trim
            myvr.qmart = s(9).Trim
            myvr.vkorg = s(10).Trim
            myvr.vtweg = s(11).Trim
            myvr.spart = s(12).Trim
            myvr.equnr = s(13).Trim
            myvr.myequnr = s(14).Trim
            myvr.tplnr = s(15).Trim
            myvr.mytplnr = s(16).Trim
            myvr.isopen = s(17).Trim
        Next
        ' Sorting happens once, after all rows are added.
        sort_allviqmel()
    End Sub
    '----------------------------------------
    Sub build_iwviqmel()
        iwviqmel.Clear()
        Dim kvgr1desc As String = ""
        Dim lastroot As String = ""
        For Each a As simplestring In iwviqmel_output
            ' Parses the same 18-column layout as build_allviqmel, but from iwviqmel_output into
            ' iwviqmel.
            Dim s() As String = a.content.Split(CChar(vbTab))
            Dim myvr As viqmel = iwviqmel.AddNew
            myvr.qmnum = s(0).Trim
            myvr.qmdat = parseDate(s(1).Trim)
            myvr.qmtxt = s(2).Trim
            myvr.mymatnr = s(3).Trim
            myvr.mykdauf = s(4).Trim
            myvr.priok = s(5).Trim
            myvr.rkmng = decparse(s(6).Trim)
            myvr.mymgein = s(7).Trim
            myvr.mystatus = s(8).Trim
            myvr.qmart = s(9).Trim
            myvr.vkorg = s(10).Trim
            myvr.vtweg = s(11).Trim
            myvr.spart = s(12).Trim
            myvr.equnr = s(13).Trim
            myvr.myequnr = s(14).Trim
            myvr.tplnr = s(15).Trim
            myvr.mytplnr = s(16).Trim
            myvr.isopen = s(17).Trim
        Next
        sort_iwviqmel()
    End Sub
    '----------------------------------------
    Sub build_stats001periods_db()
        ' All three collections are cleared so that no rows from an earlier call remain in the
        ' input or the result.
        stats001periods_db.Clear()
        stats001_input.Clear()
        stats001_output.Clear()
        Dim tp As simplestring = stats001_input.AddNew
        ' Input rows are positional: sales organizations, distribution channels, divisions,
        ' customer, start date, factor, "X" and the VISS001 item. A user configuration list
        ' overrides the dictionary default.
        If myuser.mycisconfig.salesvkorglist <> "" Then tp.content = myuser.mycisconfig.salesvkorglist Else tp.content = dictionary.GetItem("VKORG")
        tp = stats001_input.AddNew
        If myuser.mycisconfig.salesvtweglist <> "" Then tp.content = myuser.mycisconfig.salesvtweglist Else tp.content = dictionary.GetItem("VTWEG")
        tp = stats001_input.AddNew
        If myuser.mycisconfig.salesspartlist <> "" Then tp.content = myuser.mycisconfig.salesspartlist Else tp.content = dictionary.GetItem("SPART")
        tp = stats001_input.AddNew
        tp.content = kunnr

        ' The start date is January 1 of the current year plus one minus snnn_years. With
        ' snnn_years = 3 and current year Y, it is January 1 of Y−2, covering three calendar years
        ' including the current one. CInt throws if the setting is not numeric.
        Dim dat As New Date(Date.Today.Year, 1, 1)
        dat = dat.AddYears(1 - CInt(myuser.mycisconfig.snnn_years))

        tp = stats001_input.AddNew
        tp.content = dat.ToString("yyyyMMdd")
        tp = stats001_input.AddNew
        tp.content = myuser.mycisconfig.snnn_factor
        tp = stats001_input.AddNew
        tp.content = "X"
        tp = stats001_input.AddNew
        tp.content = dictionary.GetItem("VISS001")
        Dim procname As String = "CIS.STATS001"
        Dim cisaddon As String = ""
        ' If the add-on's MySales returns True, the call goes to "CISADDON." plus the name the
        ' add-on wrote into cisaddon instead of CIS.STATS001.
        If MySales(cisaddon) Then
            procname = "CISADDON." & cisaddon
        End If
        ic.RfcRequest(procname, "S", stats001_input, stats001_output, True, "stats001")
        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim lastsalesversion As String = ""
        Dim lastsalesversiondesc As String = ""
        Dim lastprodh As String = ""
        Dim lastprodhdesc As String = ""
        Dim myvalue As s001display
        Dim waers As String = dictionary.GetItem("CONFIG_DEFAULT_WAERS")
        For Each a As simplestring In stats001_output
            Dim fields() As String = a.content.Split(CChar(vbTab))
            ' The first three fields are the sales version, product hierarchy and description.
            ' They are copied into every row built from this line, with the version stored in
            ' prodhtext and the description in text.
            lastsalesversion = fields(0).Trim
            lastprodh = fields(1).Trim
            lastsalesversiondesc = fields(2).Trim
            ' Values follow the same three groups of five as in build_stats001, skipped in blocks
            ' of five when a group is disabled.
            Dim pos As Integer = 3
            If myuser.mycisconfig.snnn_orderentry Then 'Auftragswert netto
                myvalue = stats001periods_db.AddNew
                myvalue.text = lastsalesversiondesc
                myvalue.waers = waers
                myvalue.prodh = lastprodh
                myvalue.prodhtext = lastsalesversion
                myvalue.statsalestype = "AE"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                pos += 5
            End If
            If myuser.mycisconfig.snnn_sales Then 'umsatz netto
                myvalue = stats001periods_db.AddNew
                myvalue.text = lastsalesversiondesc
                myvalue.waers = waers
                myvalue.prodh = lastprodh
                myvalue.prodhtext = lastsalesversion
                myvalue.statsalestype = "UM"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                pos += 5
            End If
            If myuser.mycisconfig.snnn_ordercount Then
                myvalue = stats001periods_db.AddNew
                myvalue.text = lastsalesversiondesc
                myvalue.waers = waers
                myvalue.prodh = lastprodh
                myvalue.prodhtext = lastsalesversion
                myvalue.statsalestype = "PA"
                myvalue.netwr0 = decparse(fields(pos))
                pos += 1
                myvalue.netwr1 = decparse(fields(pos))
                pos += 1
                myvalue.netwr2 = decparse(fields(pos))
                pos += 1
                myvalue.netwr3 = decparse(fields(pos))
                pos += 1
                myvalue.netwr4 = decparse(fields(pos))
                pos += 1
            Else
                pos += 5
            End If
        Next
    End Sub
    '----------------------------------------
    Sub build_selected_contact_number()
        ' Result is the zero-based position in contacts as a string. It stays "" when no id is
        ' selected or no partner matches.
        selected_contact_number = ""
        If selected_contact_id = "" Then Exit Sub
        Dim i As Integer = 0
        For Each kp As contact In contacts
            ' Leading zeros are ignored on both sides, so partner "0000042" matches id "42".
            If kp.partner.TrimStart("0"c) = selected_contact_id.TrimStart("0"c) Then
                selected_contact_number = i.ToString : Exit Sub
            End If
            i += 1
        Next
    End Sub
    '----------------------------------------
    Sub build_dd04ttab()
        ' The cache file is per session language. A successful import skips the database read.
        Dim fn As String = "dd04t_" & ic.Session.Language
        Dim gottable As Boolean = s10foldercache.Import(dd04ttab, fn)
        If gottable Then Exit Sub
        ' Selects active (AS4LOCAL = 'A') texts in the SAP language for 15 role names: PAAT0 to
        ' PAAT9 and KVGR1 to KVGR5. The last term closes the parenthesis.
        Dim pf As String = "DDLANGUAGE = '" & ic.Session.SAPLanguageInt & "' AND AS4LOCAL = 'A' AND ( "
        pf = pf & "ROLLNAME = 'PAAT1' OR "
        pf = pf & "ROLLNAME = 'PAAT2' OR "
        pf = pf & "ROLLNAME = 'PAAT3' OR "
        pf = pf & "ROLLNAME = 'PAAT4' OR "
        pf = pf & "ROLLNAME = 'PAAT5' OR "
        pf = pf & "ROLLNAME = 'PAAT6' OR "
        pf = pf & "ROLLNAME = 'PAAT7' OR "
        pf = pf & "ROLLNAME = 'PAAT8' OR "
        pf = pf & "ROLLNAME = 'PAAT9' OR "
        pf = pf & "ROLLNAME = 'KVGR1' OR "
        pf = pf & "ROLLNAME = 'KVGR2' OR "
        pf = pf & "ROLLNAME = 'KVGR3' OR "
        pf = pf & "ROLLNAME = 'KVGR4' OR "
        pf = pf & "ROLLNAME = 'KVGR5' OR "
        pf = pf & "ROLLNAME = 'PAAT0' )"
        dd04ttab.RfcDatabaseSelect(pf, 0, False, "")
        ' Stores the freshly read table so that later calls in the same language take the import
        ' path.
        s10foldercache.Export(dd04ttab, fn)
    End Sub
    '----------------------------------------
    Sub build_premv_tab()
        admlist_input.Clear()
        admlist_output.Clear()
        Dim pnumbers() As String = New String() {}
        Dim lastp As m_premv = Nothing
        ' If the add-on supplies person numbers, CIS.ADMLISTINFO is called with the org data plus
        ' those numbers. Otherwise CIS.ADMLIST gets the org data, the own partner number and the
        ' default partner function.
        If MyAdmlist(pnumbers) = True Then
            Dim tp As simplestring = admlist_input.AddNew
            tp.content = dictionary.GetItem("VKORG")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("VTWKU")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("SPAKU")
            For Each s As String In pnumbers
                tp = admlist_input.AddNew
                tp.content = s
            Next
            ic.RfcRequest("CIS.ADMLISTINFO", "S", admlist_input, admlist_output, True, "")
        Else
            Dim tp As simplestring = admlist_input.AddNew
            tp.content = dictionary.GetItem("VKORG")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("VTWKU")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("SPAKU")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("MYBPNUM")
            tp = admlist_input.AddNew
            tp.content = dictionary.GetItem("CONFIG_DEFAULT_PARVW_VE")
            ic.RfcRequest("CIS.ADMLIST", "S", admlist_input, admlist_output, True, "")
        End If
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' premv_tab is not cleared here, so parsed rows are appended to whatever it already holds.
        For Each sf As Object In admlist_output
            Dim s() As String = sf.content.Split(vbTab)
            ' Rows whose second field is blank or only zeros are skipped; "000" trims to "".
            If s(1).Trim.Trim("0"c) <> "" Then
                Dim np As m_premv = premv_tab.AddNew
                np.ename = s(0).Trim
                np.pernrkunnr = s(1).Trim
                np.email = s(2).Trim
            End If
        Next
        ' Sorting by name places equal names next to each other, which the pass below depends on.
        premv_tab.Sort("ename")
        For Each a As m_premv In premv_tab
            a.ename_unique = a.ename 'erstmal auch eindeutig
            ' Equal adjacent names both get their number appended. For example, two entries "Sales
            ' Rep" with numbers 00000123 and 00000456 become "Sales Rep (123)" and "Sales Rep
            ' (456)".
            If Not lastp Is Nothing AndAlso lastp.ename = a.ename Then 'uniquifizieren
                lastp.ename_unique = lastp.ename & " (" & lastp.pernrkunnr.TrimStart("0"c) & ")"
                a.ename_unique = a.ename & " (" & a.pernrkunnr.TrimStart("0"c) & ")"
            End If
            lastp = a
        Next
        ' The request buffers are emptied once premv_tab is built.
        admlist_input.Clear()
        admlist_output.Clear()
    End Sub
    '---------------------------------------------------------
    Shared Function MySales(ByRef cisaddon As String) As Boolean
        Dim mymethodbase As System.Reflection.MethodInfo = AddonMethodInfo("MySales")
        ' Without an add-on method, the result is False and cisaddon is left unchanged.
        If mymethodbase Is Nothing Then Return False
        Dim args As Object() = {dictionary.dict, cisaddon}
        Try
            ' Invoke writes ByRef results back into the args array, which is why the add-on's
            ' value is read from args(1) afterwards.
            Dim result As Boolean = CBool(mymethodbase.Invoke(veltemex.addoncis, args))
            cisaddon = CStr(args(1))
            Return result
        Catch ex As Exception
            Dim me1 As ErrorMessageException = Nothing
            ' Exceptions thrown inside the invoked method arrive wrapped. An inner
            ' ErrorMessageException is shown HTML-encoded as an info message and yields False;
            ' anything else is rethrown.
            me1 = TryCast(ex.InnerException, ErrorMessageException)
            If Not me1 Is Nothing Then
                Any.UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & Web.HttpUtility.HtmlEncode(me1.msgtext) & "</div><br>", "")
                Return False
            End If
            Throw ex
        End Try
    End Function
    '---------------------------------------------------------
    Shared Function MyPerformanceSales(ByRef cisaddon As String) As Boolean
        ' Same reflection pattern as MySales, for the add-on method "MyPerformanceSales".
        Dim mymethodbase As System.Reflection.MethodInfo = AddonMethodInfo("MyPerformanceSales")
        If mymethodbase Is Nothing Then Return False
        Dim args As Object() = {dictionary.dict, cisaddon}
        Try
            Dim result As Boolean = CBool(mymethodbase.Invoke(veltemex.addoncis, args))
            cisaddon = CStr(args(1))
            Return result
        Catch ex As Exception
            Dim me1 As ErrorMessageException = Nothing
            me1 = TryCast(ex.InnerException, ErrorMessageException)
            If Not me1 Is Nothing Then
                Any.UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & Web.HttpUtility.HtmlEncode(me1.msgtext) & "</div><br>", "")
                Return False
            End If
            Throw ex
        End Try
    End Function
    '---------------------------------------------------------
    Shared Function MyAdmlist(ByRef pnumbers() As String) As Boolean
        Dim mymethodbase As System.Reflection.MethodInfo = AddonMethodInfo("MyAdmlist")
        If mymethodbase Is Nothing Then Return False
        Dim args As Object() = {dictionary.dict, pnumbers}
        Try
            Dim result As Boolean = CBool(mymethodbase.Invoke(veltemex.addoncis, args))
            ' The add-on may replace the array. Callers such as build_premv_tab use the returned
            ' numbers only when the result is True.
            pnumbers = CType(args(1), String())
            Return result
        Catch ex As Exception
            Dim me1 As ErrorMessageException = Nothing
            me1 = TryCast(ex.InnerException, ErrorMessageException)
            If Not me1 Is Nothing Then
                Any.UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & Web.HttpUtility.HtmlEncode(me1.msgtext) & "</div><br>", "")
                Return False
            End If
            Throw ex
        End Try
    End Function
    '---------------------------------------------------------
    Sub build_mycustomers()
        ' The flag is set before building, so the customer lists are built once until
        ' mycustomers_read is cleared, even if building throws.
        If mycustomers_read Then Exit Sub
        mycustomers_read = True
        build_mycustomers_all()
        rebuild_mycustomers()
    End Sub
    '---------------------------------------------------------
End Class
