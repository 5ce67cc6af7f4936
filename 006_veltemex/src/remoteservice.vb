Imports System.Collections.Generic
Imports NormeLor
Imports System.Text
Imports System.Web
Imports Newtonsoft.Json
Imports veltemex.veltemex

Partial Public Class remoteservice
    Inherits S10_remoteservice


    ''' <summary>
    ''' Shared by every instance of the class and keyed by the lowercased status name from the
    ''' configuration file. load_configstatusini adds an entry only when its key is absent, so the
    ''' first colour given for a status wins and later lines or reloads do not replace it.
    ''' </summary>
    Public Shared color1dic As New Dictionary(Of String, System.Drawing.Color)
    ''' <summary>
    ''' Second colour per status name, filled by the same first-wins rule as color1dic.
    ''' </summary>
    Public Shared color2dic As New Dictionary(Of String, System.Drawing.Color)
    ''' <summary>
    ''' Hatch colour per status name, parsed from the value with ColorTranslator.FromHtml when the
    ''' configuration file is read.
    ''' </summary>
    Public Shared hatchcolordic As New Dictionary(Of String, System.Drawing.Color)
    ''' <summary>
    ''' Holds an entry only for statuses whose readonly attribute is exactly "yes"; other values add
    ''' nothing, so a missing key means the status has no readonly setting.
    ''' </summary>
    Public Shared readonlydic As New Dictionary(Of String, Boolean)
    ''' <summary>
    ''' Holds an entry only for statuses whose suppress attribute is exactly "yes", using the same
    ''' presence-means-set rule as readonlydic.
    ''' </summary>
    Public Shared suppressdic As New Dictionary(Of String, Boolean)
    ''' <summary>
    ''' Maps each uppercased member named in a group attribute to a comma-joined list of the
    ''' uppercased group names it belongs to. A member listed under two groups ends up with both
    ''' names, for example "LEAD1,LEAD2"; build_t05 turns these entries into rs05 rows.
    ''' </summary>
    Public Shared workgroupdic As New Dictionary(Of String, String)
    ''' <summary>
    ''' Maps a status name to its eventtype attribute in upper case, first value wins.
    ''' </summary>
    Public Shared eventtypedic As New Dictionary(Of String, String)
    ''' <summary>
    ''' Maps arbpl to arbid for the persons loaded by build_t01. It is written through the indexer,
    ''' so a later row with the same arbpl overwrites the earlier id; build_t05 reads it to turn
    ''' work-center codes into ids.
    ''' </summary>
    Public Shared arbpldic As New Dictionary(Of String, String)

    ''' <summary>
    ''' Loads the operations and confirmations for the planning window in para and the work-center
    ''' list in para.arbidlist. Both remote requests are queued first and run by a single flush;
    ''' then t02 and t09 are rebuilt and add_operations fetches the extra rows for the loaded
    ''' operations.
    ''' </summary>
    Public Sub select_operations()
        ' The configuration file is read before any row is parsed; the static guard inside makes
        ' repeated calls return at once.
        load_configstatusini()

        rfc_input.Clear()
        rfc_output.Clear()
        ' Parameter order for the selection function: window start, window end (both yyyyMMdd),
        ' order-type list, work-center id list, plant list, controlling area, and an empty seventh
        ' value. build_operationsdb calls the same function and puts a customer number into that
        ' seventh slot.
        CType(rfc_input.AddNew, simplestring).content = para.operations_from.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = para.operations_to.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST")
        CType(rfc_input.AddNew, simplestring).content = para.arbidlist
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = ""
        ic.RfcRequest("CIS.SERVICE_SELECT_OPERATIONS", "S", rfc_input, rfc_output, True, "")


        ' The second parameter pair keeps this request separate from the one already queued on
        ' rfc_input and rfc_output; it uses the confirmation order-type list and has only six
        ' parameters.
        rfc_input2.Clear()
        rfc_output2.Clear()
        CType(rfc_input2.AddNew, simplestring).content = para.operations_from.ToString("yyyyMMdd")
        CType(rfc_input2.AddNew, simplestring).content = para.operations_to.ToString("yyyyMMdd")
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLISTCONF")
        CType(rfc_input2.AddNew, simplestring).content = para.arbidlist
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        ic.RfcRequest("CIS.SERVICE_CONFIRMATIONS", "S", rfc_input2, rfc_output2, True, "")

        ' Runs both queued requests; neither output list holds rows before this call.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' t02 is rebuilt from scratch, so rows that were in it before are gone even if the reply
        ' leaves them out only temporarily; rows whose suppress flag is set after parsing are
        ' dropped.
        t02.Clear()
        Dim line As simplestring
        Dim fields() As String
        Dim r1 As rs02
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            r1 = New rs02
            fill_rs02(r1, fields)
            If Not r1.suppress Then
                t02.Add(r1)
            End If
        Next

        ' The first pair is cleared only after the loop has read rfc_output, because
        ' add_operations clears and reuses the same pair.
        rfc_input.Clear()
        rfc_output.Clear()

        ' AddNew puts each confirmation into t09 before it is filled, so every reply row becomes a
        ' t09 row; unlike t02 there is no suppress filter here.
        t09.Clear()
        For Each line In rfc_output2
            fields = line.content.Split(vbTab)
            Dim m As rs09 = CType(t09.AddNew, rs09)
            fill_rs09(m, fields)
        Next

        rfc_input2.Clear()
        rfc_output2.Clear()
        ' Runs last because it builds its request from the t02 rows just loaded.
        add_operations()
    End Sub

    ''' <summary>
    ''' Fetches extra operation rows for the operations in t02 and stores them, sorted, in
    ''' t02addops. Each t02 row is identified by "aufpl.aplzl", and these keys are packed into
    ''' comma-separated chunks, one chunk per parameter, after the controlling area.
    ''' </summary>
    Public Sub add_operations()
        rfc_input.Clear()
        rfc_output.Clear()

        t02addops.Clear()
        ' With no operations there is nothing to ask for; t02addops stays empty and no remote call
        ' is made.
        If t02.Count = 0 Then
            Return
        End If

        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        Dim listentry As String = ""
        Dim r As rs02
        For Each r In t02
            If listentry = "" Then
                listentry = r.aufpl & "." & r.aplzl
            Else
                listentry &= "," & r.aufpl & "." & r.aplzl
            End If
            ' A chunk is closed once it grows past 2000 characters, so the last key added may push
            ' it a little beyond that length. For example, a chunk of 1995 characters plus a
            ' 12-character ",key" becomes 2007 characters, is sent as its own parameter, and the
            ' next key starts a new chunk.
            If listentry.Length > 2000 Then
                CType(rfc_input.AddNew, simplestring).content = listentry
                listentry = ""
            End If
        Next
        ' Sends the remainder that did not reach the threshold; it is skipped when the last key
        ' closed a chunk exactly.
        If listentry.Length > 0 Then
            CType(rfc_input.AddNew, simplestring).content = listentry
        End If

        ic.RfcRequest("CIS.SERVICE_ADD_OPERATIONS", "S", rfc_input, rfc_output, True, "")
        ' Flushes the queued request so rfc_output is filled before the loop reads it.
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        Dim r1 As rs02
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            r1 = New rs02
            fill_rs02(r1, fields)
            If Not r1.suppress Then
                t02addops.Add(r1)
            End If
        Next
        ' Sorted by order number, then operation number, so operations of one order stay together.
        t02addops.Sort("aufnr,vornr")

        rfc_input.Clear()
        rfc_output.Clear()
    End Sub


    ''' <summary>
    ''' Runs a free search over operations using the dates, search string and search type in
    ''' mysearch, plus the configured status long-text setting. Matching, non-suppressed rows go
    ''' into t02search, which change_order and cancel_operation consult when an operation is not in
    ''' t02.
    ''' </summary>
    Public Sub search_operations()
        load_configstatusini()

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = mysearch.date1.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = mysearch.date2.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = mysearch.searchstring
        CType(rfc_input.AddNew, simplestring).content = mysearch.searchtype
        ' Eighth parameter; the same long-text setting is also sent by read_operation_for_update
        ' and change_order.
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT")

        ic.RfcRequest("CIS.SERVICE_SEARCH_OPERATIONS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        t02search.Clear()
        Dim line As simplestring
        Dim fields() As String
        Dim v As rs02

        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            v = New rs02
            fill_rs02(v, fields)
            ' For event-type "N" rows, ktext is replaced by the operation text when that text is
            ' not empty, so the search list shows the event's own text instead of the order's
            ' short text.
            If v.eventtype = "N" AndAlso v.ltxa1 <> "" Then
                v.ktext = v.ltxa1
            End If
            If Not v.suppress Then
                t02search.Add(v)
            End If

        Next
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub


    ''' <summary>
    ''' Refreshes the planning data without a full reload. It sends the current state of every
    ''' editable t02 row to a delta function, then sorts the returned rows into update, new and
    ''' delete lists and applies them to t02. It queues a confirmations delta on the second pair,
    ''' flushes both requests, and merges the returned confirmations into t09 by confirmation number
    ''' and counter. It finishes with add_operations so t02addops matches the new t02.
    ''' </summary>
    Public Sub delta_operations()
        ' The six delta lists describe only this run; callers read them afterwards to see what
        ' changed.
        t02del.Clear()
        t02upd.Clear()
        t02new.Clear()
        t09del.Clear()
        t09upd.Clear()
        t09new.Clear()

        t02temp.Clear()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        Dim d As rs02
        Dim strng As String
        For Each d In t02
            ' Read-only rows are not sent, so the delta function receives no state for them.
            If Not d.isreadonly Then
                ' Each row is one tab-separated line of 15 fields: keys aufpl and aplzl, the four
                ' date-time pairs (dates through formatDateSAP, times as stored), then arbid,
                ' ltxa1, rmzhl, objnrv and statlist.
                strng = d.aufpl & vbTab &
                    d.aplzl & vbTab &
                    formatDateSAP(d.fsavd) & vbTab &
                    d.fsavz & vbTab &
                    formatDateSAP(d.ssedd) & vbTab &
                    d.ssedz & vbTab &
                    formatDateSAP(d.ntanf) & vbTab &
                    d.ntanz & vbTab &
                    formatDateSAP(d.ntend) & vbTab &
                    d.ntenz & vbTab &
                    d.arbid & vbTab &
                    d.ltxa1 & vbTab &
                    d.rmzhl & vbTab &
                    d.objnrv & vbTab &
                    d.statlist
                CType(rfc_input.AddNew, simplestring).content = strng
            End If
        Next
        ' Queued only; the confirmations request is queued on the second pair and both run in the
        ' single flush below.
        ic.RfcRequest("CIS.SERVICE_SELECT_DELTA", "S", rfc_input, rfc_output, True, "")

        rfc_input2.Clear()
        rfc_output2.Clear()
        CType(rfc_input2.AddNew, simplestring).content = para.operations_from.ToString("yyyyMMdd")
        CType(rfc_input2.AddNew, simplestring).content = para.operations_to.ToString("yyyyMMdd")
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLISTCONF")
        CType(rfc_input2.AddNew, simplestring).content = para.arbidlist
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input2.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        ic.RfcRequest("CIS.SERVICE_CONFIRMATIONS_DELTA", "S", rfc_input2, rfc_output2, True, "")

        ic.RfcExecuteDeferredCalls(rfcmessages)

        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            ' Every returned row, including suppressed ones, lands in t02temp, because the
            ' suppress flag is evaluated later as a reason for removal.
            Dim r1 As rs02 = CType(t02temp.AddNew, rs02)
            fill_rs02(r1, fields)
        Next

        rfc_input.Clear()
        rfc_output.Clear()

        ' With no returned rows the whole operation merge is skipped, so t02 stays unchanged and
        ' t02upd, t02new and t02del remain empty.
        If t02temp.Count > 0 Then
            ' Maps the concatenation of aufpl and aplzl to the row's position in t02. A duplicate
            ' key among the t02 rows would make Dictionary.Add throw.
            Dim t02_find_dict As New Dictionary(Of String, Integer)
            Dim ct As Integer = 0
            Dim d1 As rs02
            For Each d1 In t02
                t02_find_dict.Add(d1.aufpl & d1.aplzl, ct)
                ct += 1
            Next
            Dim t02upd_find_dict As New Dictionary(Of String, Integer)
            Dim d2 As rs02
            For Each d2 In t02temp
                Dim confirmed_ops As Boolean = True

                ' Work-center filter: when a list is set and it is not "*", a row counts as out of
                ' range if IndexOf cannot find its arbid in the list with a comma appended.
                If para.arbidlist <> "" AndAlso para.arbidlist <> "*" AndAlso (para.arbidlist & ",").IndexOf(d2.arbid) = -1 Then
                    confirmed_ops = False
                Else
                    ' Chooses the date pair to test: actual start and end when both are valid,
                    ' otherwise the ntanf and ntend pair, otherwise fsavd and ssedd. The row stays
                    ' in range when that interval overlaps the planning window. With a window from
                    ' day 10 to day 20, a row from day 5 to day 12 stays, because 5 is not after
                    ' 20 and 12 is not before 10. A row from day 21 to day 25 drops out because it
                    ' starts after day 20.
                    If isValidDate(d2.isdd) AndAlso isValidDate(d2.iedd) Then
                        If d2.isdd > para.operations_to OrElse d2.iedd < para.operations_from Then
                            confirmed_ops = False
                        End If
                    Else
                        If isValidDate(d2.ntanf) AndAlso isValidDate(d2.ntend) Then
                            If d2.ntanf > para.operations_to OrElse d2.ntend < para.operations_from Then
                                confirmed_ops = False
                            End If
                        Else
                            If d2.fsavd > para.operations_to OrElse d2.ssedd < para.operations_from Then
                                confirmed_ops = False
                            End If
                        End If
                    End If
                End If
                ' A suppressed row is treated as out of range whatever its dates, so it is removed
                ' from t02 if present.
                If d2.suppress Then
                    confirmed_ops = False
                End If

                ' Four cases follow. In range and already known means update in place; in range
                ' and unknown means append; out of range and known means mark for deletion; out of
                ' range and unknown means nothing.
                Dim exists As Boolean = t02_find_dict.ContainsKey(d2.aufpl & d2.aplzl)
                If confirmed_ops Then
                    If exists Then
                        t02upd.Add(d2)
                        ' The existing t02 row is overwritten through ic.Copy instead of being
                        ' replaced in the list, so the positions stored in t02_find_dict stay
                        ' valid for later rows of this loop.
                        CType(t02(t02_find_dict(d2.aufpl & d2.aplzl)), rs02).ic.Copy(d2)
                    Else
                        t02new.Add(d2)
                        ' Appending does not update t02_find_dict. A second returned row with the
                        ' same key in this run would therefore also be treated as new.
                        t02.Add(d2)
                    End If
                Else
                    If exists Then
                        t02del.Add(d2)
                        ' A blank aufpl is the deletion marker read by the compaction below;
                        ' removing the row here would shift the positions stored in t02_find_dict.
                        CType(t02(t02_find_dict(d2.aufpl & d2.aplzl)), rs02).aufpl = ""
                    Else
                        'nothing to do
                    End If
                End If
            Next

            ' Compaction: rows that keep a non-blank aufpl are copied to t02temp, then t02 is
            ' refilled from it in the same order. This is done only when at least one row was
            ' marked.
            If t02del.Count > 0 Then
                t02temp.Clear()
                Dim d3
                For Each d3 In t02
                    If d3.aufpl <> "" Then
                        t02temp.Add(d3)
                    End If
                Next
                t02.Clear()
                Dim d4
                For Each d4 In t02temp
                    t02.Add(d4)
                Next
            End If

            t02temp.Clear()
        End If


        'confirmations read
        t09temp.Clear()
        ' Parses the confirmation delta into t09temp, mapping fields by the same layout fill_rs09
        ' uses everywhere.
        For Each line In rfc_output2
            fields = line.content.Split(vbTab)
            Dim r2 As rs09 = CType(t09temp.AddNew, rs09)
            fill_rs09(r2, fields)
        Next

        rfc_input2.Clear()
        rfc_output2.Clear()


        Dim m1 As rs09
        Dim m2 As rs09
        ' Each returned confirmation is looked up in t09 by the pair rueck and rmzhl with a linear
        ' search. A match is never added as new: if any of the eight compared fields differs, the
        ' row goes to t09upd and those fields are copied onto the existing t09 row. Without a
        ' match the confirmation is appended to t09 and listed in t09new.
        For Each m1 In t09temp
            Dim updateOK As Boolean = True
            For Each m2 In t09
                If m2.rueck = m1.rueck AndAlso m2.rmzhl = m1.rmzhl Then
                    ' The empty Then branch leaves identical confirmations alone, so they appear
                    ' in neither t09upd nor t09new.
                    If m2.ismnw = m1.ismnw AndAlso m2.ismne = m1.ismne AndAlso m2.isdd = m1.isdd AndAlso m2.isdz = m1.isdz AndAlso m2.iedd = m1.iedd AndAlso m2.iedz = m1.iedz AndAlso m2.learr = m1.learr AndAlso m2.ltxa1 = m1.ltxa1 Then
                    Else
                        t09upd.Add(m1)
                        m2.ismnw = m1.ismnw
                        m2.ismne = m1.ismne
                        m2.isdd = m1.isdd
                        m2.isdz = m1.isdz
                        m2.iedd = m1.iedd
                        m2.iedz = m1.iedz
                        m2.learr = m1.learr
                        m2.ltxa1 = m1.ltxa1
                    End If
                    updateOK = False
                    Exit For
                End If
            Next
            If updateOK Then
                t09new.Add(m1)
                t09.Add(m1)
            End If
        Next
        ' Rebuilds t02addops for the t02 that now includes new rows and lacks deleted ones.
        add_operations()
    End Sub

    ''' <summary>
    ''' Maps one reply row onto an rs02, but only when the first field is "OP"; other rows leave v
    ''' untouched. After the marker come 51 fields in fixed order, from aufnr at index 1 to bemot at
    ''' index 51, so a row with fewer than 52 fields raises IndexOutOfRangeException. Dates go
    ''' through parseDate, times stay text, and inserting a field shifts every later index. The
    ''' order-type text is looked up at the end.
    ''' </summary>
    Public Sub fill_rs02(v As rs02, fields() As String)
        ' A new t003p is created on every call, so the order-type lookup below works on this
        ' object alone.
        Dim t03p As New t003p
        Dim i As Integer = 0
        If fields(i).Trim = "OP" Then
            i += 1
            v.aufnr = fields(i).Trim
            i += 1
            v.vornr = fields(i).Trim
            i += 1
            v.aufpl = fields(i).Trim
            i += 1
            v.aplzl = fields(i).Trim
            i += 1
            v.arbid = fields(i).Trim
            i += 1
            v.fsavd = parseDate(fields(i).Trim)
            i += 1
            v.fsavz = fields(i).Trim
            i += 1
            v.ssedd = parseDate(fields(i).Trim)
            i += 1
            v.ssedz = fields(i).Trim
            i += 1
            v.ntanf = parseDate(fields(i).Trim)
            i += 1
            v.ntanz = fields(i).Trim
            i += 1
            v.ntend = parseDate(fields(i).Trim)
            i += 1
            v.ntenz = fields(i).Trim
            i += 1
            v.isdd = parseDate(fields(i).Trim)
            i += 1
            v.isdz = fields(i).Trim
            i += 1
            v.iedd = parseDate(fields(i).Trim)
            i += 1
            v.iedz = fields(i).Trim
            i += 1
            v.larnt = fields(i).Trim
            i += 1
            v.larntt = fields(i).Trim
            i += 1
            v.equnr = fields(i).Trim
            i += 1
            v.eqktx = fields(i).Trim
            i += 1
            v.kunnr = fields(i).Trim
            i += 1
            v.pstlz = fields(i).Trim
            i += 1
            v.ort01 = fields(i).Trim
            i += 1
            v.kunn2 = fields(i).Trim
            i += 1
            v.name1 = fields(i).Trim
            i += 1
            v.name2 = fields(i).Trim
            i += 1
            v.ltxa1 = fields(i).Trim
            i += 1
            v.rueck = fields(i).Trim
            i += 1
            v.rmzhl = fields(i).Trim
            i += 1
            v.statlist = fields(i).Trim
            i += 1
            v.auart = fields(i).Trim
            i += 1
            v.parnr = fields(i).Trim
            i += 1
            v.apname1 = fields(i).Trim
            i += 1
            v.apnamev = fields(i).Trim
            i += 1
            v.aptelnr1 = fields(i).Trim
            i += 1
            v.aptelnrm = fields(i).Trim
            i += 1
            v.sernr = fields(i).Trim
            i += 1
            v.gwldt = parseDate(fields(i).Trim)
            i += 1
            v.gwlen = parseDate(fields(i).Trim)
            i += 1
            v.inbdt = parseDate(fields(i).Trim)
            i += 1
            v.tplnr = fields(i).Trim
            i += 1
            v.pltxt = fields(i).Trim
            i += 1
            v.ktext = fields(i).Trim
            i += 1
            v.objnrk = fields(i).Trim
            i += 1
            v.objnrv = fields(i).Trim
            i += 1
            v.erdat = parseDate(fields(i).Trim)
            i += 1
            v.aedat = parseDate(fields(i).Trim)
            i += 1
            v.stras = fields(i).Trim
            i += 1
            v.telf1 = fields(i).Trim
            i += 1
            v.bemot = fields(i).Trim
            i += 1
            ' DatabaseRead runs when the row's order type differs from the one held in t003p;
            ' auartt is then taken from its txt field.
            If t03p.auart <> v.auart Then
                t03p.auart = v.auart
                t03p.ic.DatabaseRead(True)
            End If
            v.auartt = t03p.txt
        End If
    End Sub
    ''' <summary>
    ''' Maps one confirmation row onto an rs09 by position, with no record marker. Fields 0 to 14
    ''' (aufnr to ltxa1) are required. Fields 15 to 21 are read only when more fields follow ltxa1;
    ''' once that check passes, all seven are read, so a row with 16 to 21 fields raises
    ''' IndexOutOfRangeException. A 15-field row leaves idaur through bemot as they were. Used for
    ''' confirmations, absences and the confirmation lists.
    ''' </summary>
    Public Sub fill_rs09(v As rs09, fields() As String)
        Dim i As Integer = 0
        v.aufnr = fields(i).Trim
        i += 1
        v.vornr = fields(i).Trim
        i += 1
        v.rueck = fields(i).Trim
        i += 1
        v.rmzhl = fields(i).Trim
        i += 1
        v.arbid = fields(i).Trim
        i += 1
        v.budat = parseDate(fields(i).Trim)
        i += 1
        ' decparse turns the text into the numeric amount that filter_confirmations adds up.
        v.ismnw = decparse(fields(i).Trim)
        i += 1
        v.ismne = fields(i).Trim
        i += 1
        v.isdd = parseDate(fields(i).Trim)
        i += 1
        v.isdz = fields(i).Trim
        i += 1
        v.iedd = parseDate(fields(i).Trim)
        i += 1
        v.iedz = fields(i).Trim
        i += 1
        v.learr = fields(i).Trim
        i += 1
        v.learrt = fields(i).Trim
        i += 1
        v.ltxa1 = fields(i).Trim
        i += 1
        If i < fields.Length Then
            v.idaur = decparse(fields(i).Trim)
            i += 1
            v.idaue = fields(i).Trim
            i += 1
            v.equnr = fields(i).Trim
            i += 1
            v.eqktx = fields(i).Trim
            i += 1
            v.kunnr = fields(i).Trim
            i += 1
            v.name1 = fields(i).Trim
            i += 1
            v.bemot = fields(i).Trim
            i += 1
        End If
    End Sub

    ''' <summary>
    ''' Reads one operation fully, including both long texts, into myoperation, and copies the texts
    ''' to the matching t02 row. It then loads the contact persons of the customers into t06. It
    ''' differs from read_operation_details only in the "X" sent as the fifth parameter and in that
    ''' t02 update.
    ''' </summary>
    Public Sub read_operation_for_update()
        t06.Clear()
        rfc_input.Clear()
        rfc_output.Clear()
        ' Parameters: order number, aufpl, aplzl, controlling area, the fifth flag, an empty sixth
        ' value, and the status long-text setting.
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufpl
        CType(rfc_input.AddNew, simplestring).content = myoperation.aplzl
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = "X"
        CType(rfc_input.AddNew, simplestring).content = ""
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT")

        ic.RfcRequest("CIS.SERVICE_READ_FOR_UPDATE", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        Dim fieldE As String
        Dim sb_longtext As New System.Text.StringBuilder
        Dim sb_longtextv As New System.Text.StringBuilder
        ' Reply rows carry a kind in their first field. MSG raises an error and ends the method,
        ' skipping the long texts and contacts. OP clears myoperation and fills it. TXT and TXTV
        ' add one line each to the two long texts.
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            fieldE = fields(0).Trim
            If fieldE = "MSG" Then
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            ElseIf fieldE = "OP" Then
                myoperation.ic.Clear()
                fill_rs02(myoperation, fields)
            ElseIf fieldE = "TXT" Then
                ' Each line gets vbNewLine (CR LF), so two TXT rows "a" and "b" give "a" CR LF "b"
                ' CR LF, including a trailing line break.
                sb_longtext.Append(fields(1).Trim & vbNewLine)
            ElseIf fieldE = "TXTV" Then
                sb_longtextv.Append(fields(1).Trim & vbNewLine)
            End If
        Next
        ' Remembers the order type so build_t07 can load the statuses that apply to it.
        t07auart = myoperation.auart
        myoperation.longtext = sb_longtext.ToString
        myoperation.longtextv = sb_longtextv.ToString

        ' Finds the t02 row with the same order and operation number so the list keeps the freshly
        ' read long texts; if none matches, only myoperation holds them.
        Dim oper4 As rs02 = Nothing
        Dim o4 As rs02
        For Each o4 In t02
            If o4.aufnr = myoperation.aufnr AndAlso o4.vornr = myoperation.vornr Then
                oper4 = o4
                Exit For
            End If
        Next
        If oper4 IsNot Nothing Then
            oper4.longtext = myoperation.longtext
            oper4.longtextv = myoperation.longtextv
        End If

        ' Contacts of kunn2 are read when it is set and the user configuration enables them; t06
        ' was cleared at the start, so both blocks add to an empty table.
        If myoperation.kunn2.Trim <> "" AndAlso mys10cis.myuser.mycisconfig.service_contacts_ag Then
            rfc_input.Clear()
            rfc_output.Clear()
            CType(rfc_input.AddNew, simplestring).content = myoperation.kunn2

            ' Sent with False and read directly, without a flush.
            ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", rfc_input, rfc_output, False, "")
            For Each line In rfc_output
                fields = line.content.Split(vbTab)
                Dim cont As New contact
                ' fill_contact_from_interface parses the row; only six of the contact's fields are
                ' copied into the t06 row.
                cont.fill_contact_from_interface(fields)
                Dim t06row As rs06 = CType(t06.AddNew, rs06)
                t06row.parnr = cont.parnr
                t06row.name1 = cont.firstname
                t06row.namev = cont.lastname
                t06row.telf1 = cont.tel1_numbr
                t06row.titel_ap = cont.lfunction
                t06row.telfm = cont.telm_numbr
            Next
        End If

        ' Contacts of kunnr are read when it is set and enabled, unless the same customer was
        ' already read above. With kunn2 equal to kunnr and both flags on, only one request is
        ' made; with the kunn2 flag off, kunnr is read even when the numbers are equal.
        If myoperation.kunnr.Trim <> "" AndAlso mys10cis.myuser.mycisconfig.service_contacts_we AndAlso (myoperation.kunn2.Trim <> myoperation.kunnr.Trim OrElse Not mys10cis.myuser.mycisconfig.service_contacts_ag) Then
            rfc_input.Clear()
            rfc_output.Clear()
            CType(rfc_input.AddNew, simplestring).content = myoperation.kunnr

            ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", rfc_input, rfc_output, False, "")
            For Each line In rfc_output
                fields = line.content.Split(vbTab)
                Dim cont As New contact
                cont.fill_contact_from_interface(fields)
                Dim t06row As rs06 = CType(t06.AddNew, rs06)
                t06row.parnr = cont.parnr
                t06row.name1 = cont.firstname
                t06row.namev = cont.lastname
                t06row.telf1 = cont.tel1_numbr
                t06row.titel_ap = cont.lfunction
                t06row.telfm = cont.telm_numbr
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same read as read_operation_for_update, with an empty fifth parameter; it does not copy the
    ''' long texts into t02.
    ''' </summary>
    Public Sub read_operation_details()
        t06.Clear()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufpl
        CType(rfc_input.AddNew, simplestring).content = myoperation.aplzl
        ' The fifth and sixth parameters are both empty here, which is the only input difference
        ' from read_operation_for_update.
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = ""
        CType(rfc_input.AddNew, simplestring).content = ""
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT")

        ic.RfcRequest("CIS.SERVICE_READ_FOR_UPDATE", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        Dim fieldE As String
        Dim sb_longtext As New System.Text.StringBuilder
        Dim sb_longtextv As New System.Text.StringBuilder
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            fieldE = fields(0).Trim
            ' An MSG row ends the method at once, so later TXT rows and the contact reads are
            ' skipped.
            If fieldE = "MSG" Then
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            ElseIf fieldE = "OP" Then
                myoperation.ic.Clear()
                fill_rs02(myoperation, fields)
            ElseIf fieldE = "TXT" Then
                sb_longtext.Append(fields(1).Trim & vbNewLine)
            ElseIf fieldE = "TXTV" Then
                sb_longtextv.Append(fields(1).Trim & vbNewLine)
            End If
        Next
        ' Stored for build_t07 in the same way as in read_operation_for_update.
        t07auart = myoperation.auart
        myoperation.longtext = sb_longtext.ToString
        myoperation.longtextv = sb_longtextv.ToString

        ' Same contact rules as read_operation_for_update: kunn2 when enabled, then kunnr unless
        ' it would repeat kunn2.
        If myoperation.kunn2.Trim <> "" AndAlso mys10cis.myuser.mycisconfig.service_contacts_ag Then
            rfc_input.Clear()
            rfc_output.Clear()
            CType(rfc_input.AddNew, simplestring).content = myoperation.kunn2

            ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", rfc_input, rfc_output, False, "")
            For Each line In rfc_output
                fields = line.content.Split(vbTab)
                Dim cont As New contact
                cont.fill_contact_from_interface(fields)
                Dim t06row As rs06 = CType(t06.AddNew, rs06)
                t06row.parnr = cont.parnr
                t06row.name1 = cont.firstname
                t06row.namev = cont.lastname
                t06row.telf1 = cont.tel1_numbr
                t06row.titel_ap = cont.lfunction
                t06row.telfm = cont.telm_numbr
            Next
        End If

        If myoperation.kunnr.Trim <> "" AndAlso mys10cis.myuser.mycisconfig.service_contacts_we AndAlso (myoperation.kunn2.Trim <> myoperation.kunnr.Trim OrElse Not mys10cis.myuser.mycisconfig.service_contacts_ag) Then
            rfc_input.Clear()
            rfc_output.Clear()
            CType(rfc_input.AddNew, simplestring).content = myoperation.kunnr

            ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", rfc_input, rfc_output, False, "")
            For Each line In rfc_output
                fields = line.content.Split(vbTab)
                Dim cont As New contact
                cont.fill_contact_from_interface(fields)
                Dim t06row As rs06 = CType(t06.AddNew, rs06)
                t06row.parnr = cont.parnr
                t06row.name1 = cont.firstname
                t06row.namev = cont.lastname
                t06row.telf1 = cont.tel1_numbr
                t06row.titel_ap = cont.lfunction
                t06row.telfm = cont.telm_numbr
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sends only the order number of myoperation to the dequeue function and ignores its output
    ''' rows.
    ''' </summary>
    Public Sub dequeue_order()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr

        ic.RfcRequest("CIS.SERVICE_DEQUEUE", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
    End Sub

    ''' <summary>
    ''' Sends the changed planned times of every t03 row in one request and writes the errors
    ''' returned for each operation into that row's errormessage. With an empty t03 no request is
    ''' made.
    ''' </summary>
    Public Sub change_operation_time()
        If t03.Count = 0 Then
            Exit Sub
        End If
        rfc_input.Clear()
        rfc_output.Clear()
        Dim t As rs03
        Dim strng As String
        For Each t In t03
            ' Unlike most requests here, each row is joined with commas: aufnr, vornr, ntanf,
            ' ntanz, ntend, ntenz, arbid, with dates as yyyyMMdd.
            strng = t.aufnr & "," &
                t.vornr & "," &
                t.ntanf.ToString("yyyyMMdd") & "," &
                t.ntanz & "," &
                t.ntend.ToString("yyyyMMdd") & "," &
                t.ntenz & "," &
                t.arbid
            CType(rfc_input.AddNew, simplestring).content = strng
        Next

        ic.RfcRequest("CIS.SERVICE_CHANGE_OPERATION_TIME", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            ' Only rows starting with "ERR" are used; their fields are order number, operation
            ' number and message text.
            If fields(0) = "ERR" Then
                Dim aufnr0 As String = fields(1).Trim
                Dim vornr0 As String = fields(2).Trim
                Dim msg0 As String = fields(3).Trim
                Dim t3 As rs03
                ' Every t03 row with that order and operation gets the message. errormessage is
                ' not reset here, so a second message is added after two spaces and a line break.
                For Each t3 In t03
                    If t3.aufnr = aufnr0 AndAlso t3.vornr = vornr0 Then
                        If t3.errormessage = "" Then
                            t3.errormessage = msg0
                        Else
                            t3.errormessage &= "  " & vbNewLine & msg0
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the edited myoperation back through the update function and, on success, copies the
    ''' edits into the matching list row. Unchanged dates and work center are sent as zero strings,
    ''' and the status is sent only when it is new. The two long texts are sent as counted line
    ''' blocks. The operation is looked up in t02 first and then in t02search. When a row moves into
    ''' the "new" category, an email may be sent.
    ''' </summary>
    Public Sub change_order()

        rfc_input.Clear()
        rfc_output.Clear()
        ' Long texts are split into lines; before sending, each piece has trailing spaces and any
        ' CR or LF characters removed.
        Dim sa() As String = myoperation.longtext.Split(vbNewLine)
        If sa.Count = 0 Then
            sa = {""}
        End If
        Dim sv() As String = myoperation.longtextv.Split(vbNewLine)
        If sv.Count = 0 Then
            sv = {""}
        End If
        Dim oper As rs02 = Nothing
        Dim o As rs02
        For Each o In t02
            If o.aufnr = myoperation.aufnr AndAlso o.vornr = myoperation.vornr Then
                oper = o
                Exit For
            End If
        Next
        ' Falls back to the search results, so operations opened from a search can also be saved.
        If IsNothing(oper) Then
            For Each o In t02search
                If o.aufnr = myoperation.aufnr AndAlso o.vornr = myoperation.vornr Then
                    oper = o
                    Exit For
                End If
            Next
        End If
        If IsNothing(oper) Then
            ic.ErrorMessage("", "Internal error, operation not found: " & myoperation.aufnr & " " & myoperation.vornr)
            Exit Sub
        Else
            ' Parameter order: order number, operation number, aufpl, aplzl, four date-time
            ' values, ktext, ltxa1, new and old parnr, arbid, objnrk, objnrv, new status, event
            ' flag, long-text setting, then the two line blocks.
            CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr
            CType(rfc_input.AddNew, simplestring).content = myoperation.vornr
            CType(rfc_input.AddNew, simplestring).content = myoperation.aufpl
            CType(rfc_input.AddNew, simplestring).content = myoperation.aplzl
            ' If all four planned values match the stored row, zeros are sent instead of the dates
            ' and times: "00000000" for each date and "000000" for each time.
            If myoperation.ntanf = oper.ntanf AndAlso myoperation.ntanz = oper.ntanz AndAlso myoperation.ntend = oper.ntend AndAlso myoperation.ntenz = oper.ntenz Then
                CType(rfc_input.AddNew, simplestring).content = "00000000"
                CType(rfc_input.AddNew, simplestring).content = "000000"
                CType(rfc_input.AddNew, simplestring).content = "00000000"
                CType(rfc_input.AddNew, simplestring).content = "000000"
            Else
                CType(rfc_input.AddNew, simplestring).content = myoperation.ntanf.ToString("yyyyMMdd")
                CType(rfc_input.AddNew, simplestring).content = myoperation.ntanz
                CType(rfc_input.AddNew, simplestring).content = myoperation.ntend.ToString("yyyyMMdd")
                CType(rfc_input.AddNew, simplestring).content = myoperation.ntenz
            End If
            CType(rfc_input.AddNew, simplestring).content = myoperation.ktext
            CType(rfc_input.AddNew, simplestring).content = myoperation.ltxa1
            CType(rfc_input.AddNew, simplestring).content = myoperation.parnr
            ' The stored parnr is sent next to the edited one, so the remote side receives both
            ' values.
            CType(rfc_input.AddNew, simplestring).content = oper.parnr
            ' An unchanged work center is sent as "00000000" instead of its id.
            If myoperation.arbid = oper.arbid Then
                CType(rfc_input.AddNew, simplestring).content = "00000000"
            Else
                CType(rfc_input.AddNew, simplestring).content = myoperation.arbid
            End If
            CType(rfc_input.AddNew, simplestring).content = myoperation.objnrk
            CType(rfc_input.AddNew, simplestring).content = myoperation.objnrv
            ' The new status goes out only when it is not blank and the stored statlist does not
            ' already contain it as text.
            If myoperation.newappstat.Trim = "" OrElse oper.statlist.Contains(myoperation.newappstat) Then
                CType(rfc_input.AddNew, simplestring).content = ""
            Else
                CType(rfc_input.AddNew, simplestring).content = myoperation.newappstat
            End If
            ' "X" is sent for every event type other than "N", including an empty one.
            If myoperation.eventtype <> "N" Then
                CType(rfc_input.AddNew, simplestring).content = "X"
            Else
                CType(rfc_input.AddNew, simplestring).content = ""
            End If


            CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT")
            ' Each block starts with its line count so the receiver can tell where the first block
            ' ends; two lines "a" and "b" are sent as "2", "a", "b".
            CType(rfc_input.AddNew, simplestring).content = sv.Count.ToString
            For Each line As String In sv
                CType(rfc_input.AddNew, simplestring).content = line.TrimEnd.Replace(vbCr, "").Replace(vbLf, "")
            Next

            CType(rfc_input.AddNew, simplestring).content = sa.Count.ToString
            For Each line As String In sa
                CType(rfc_input.AddNew, simplestring).content = line.TrimEnd.Replace(vbCr, "").Replace(vbLf, "")
            Next
            ic.RfcRequest("CIS.SERVICE_UPDATE", "S", rfc_input, rfc_output, True, "")
            ic.RfcExecuteDeferredCalls(rfcmessages)

            ' Any ERR row ends the method before the local copy is touched, so the list row keeps
            ' its old values.
            For Each line As simplestring In rfc_output
                Dim fields1() As String = line.content.Split(vbTab)
                If fields1(0).Trim = "ERR" Then
                    ic.ErrorMessage("", fields1(1).Trim)
                    Exit Sub
                End If
            Next

            ' Category and work center are taken before the local update so the email test below
            ' can compare before and after.
            Dim userstate_before As String = oper.userstatcategory
            Dim arbid_before As String = oper.arbid

            ' The list row is updated only after a reply without ERR rows, so it mirrors what was
            ' sent.
            oper.ntanf = myoperation.ntanf
            oper.ntanz = myoperation.ntanz
            oper.ntend = myoperation.ntend
            oper.ntenz = myoperation.ntenz

            oper.ltxa1 = myoperation.ltxa1
            oper.parnr = myoperation.parnr
            oper.arbid = myoperation.arbid
            oper.ltxa1 = myoperation.ltxa1
            oper.ktext = myoperation.ktext
            oper.longtext = myoperation.longtext
            If myoperation.newappstat.Trim <> "" Then
                ' change_appstat may change userstatcategory, which is read right after.
                oper.change_appstat(myoperation.newappstat)
            End If
            Dim userstate_after As String = oper.userstatcategory
            Dim arbid_after As String = oper.arbid
            ' Mails when the row ends in category "new" and either came from another category or
            ' moved to another work center while staying new. For example, a "new" row reassigned
            ' to another arbid triggers a mail; a "new" row with only a text edit does not.
            If userstate_after = "new" AndAlso (userstate_before <> "new" OrElse arbid_after <> arbid_before) Then
                ' The address template comes from configuration; &MOB and &EMAIL are replaced with
                ' num01 and email of the first t01 person with the new arbid. Without a matching
                ' person the placeholders stay in the text.
                Dim e_addr As String = dictionary.GetItem("CONFIG_SERVICE_NEWORDER_EMAILADDRESS")
                Dim tt01 As rs01
                For Each tt01 In t01
                    If tt01.arbid = arbid_after Then
                        e_addr = e_addr.Replace("&MOB", tt01.num01)
                        e_addr = e_addr.Replace("&EMAIL", tt01.email)
                        Exit For
                    End If
                Next
                ' An empty template means no mail is sent.
                If e_addr <> "" Then
                    Dim s_subject As String = ic.MessageText("EMAIL_SUBJECT")
                    Dim s_body1 As String = ic.MessageText("EMAIL_BODY1", oper.aufnr_out, oper.vornr, oper.kunn2_out)
                    Dim s_body2 As String = ic.MessageText("EMAIL_BODY2", oper.name1)
                    Dim s_body3 As String = ic.MessageText("EMAIL_BODY3", oper.name2)
                    Dim s_body4 As String = ic.MessageText("EMAIL_BODY4", oper.stras)
                    Dim s_body5 As String = ic.MessageText("EMAIL_BODY5", oper.pstlz & " " & oper.ort01)
                    Dim s_body6 As String = ic.MessageText("EMAIL_BODY6", oper.longtext)

                    send_email(e_addr, s_subject, s_body1 & vbNewLine & vbNewLine & s_body2 & vbNewLine & s_body3 & vbNewLine & s_body4 & vbNewLine & s_body5 & vbNewLine & vbNewLine & s_body6)


                End If
            End If


            ' A row whose suppress flag is set after the update has statlist cleared.
            If oper.suppress Then
                oper.statlist = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancels the current operation by switching its user status from the order scheme's code to
    ''' the operation scheme's code for the configured cancel status. It reports the outcome in
    ''' para.rc and clears statlist on the list row when the reply holds no error.
    ''' </summary>
    Public Sub cancel_operation()
        rfc_input.Clear()
        rfc_output.Clear()

        Dim oper As rs02 = Nothing
        Dim o As rs02
        For Each o In t02
            If o.aufnr = myoperation.aufnr AndAlso o.vornr = myoperation.vornr Then
                oper = o
                Exit For
            End If
        Next
        ' Falls back to the search results, as change_order does.
        If IsNothing(oper) Then
            For Each o In t02search
                If o.aufnr = myoperation.aufnr AndAlso o.vornr = myoperation.vornr Then
                    oper = o
                    Exit For
                End If
            Next
        End If
        If IsNothing(oper) Then
            ic.ErrorMessage("", "Internal error, operation not found: " & myoperation.aufnr & " " & myoperation.vornr)
            Exit Sub
        End If

        Dim old_estat As String = ""
        Dim new_estat As String = ""


        ' The order-type record supplies both status schemes: stsma for the order and vrg_stsma
        ' for the operation; each missing value raises its own error.
        Dim t003o1 As New t003o
        t003o1.auart = myoperation.auart
        If Not t003o1.ic.DatabaseRead(True) Then
            ic.ErrorMessage("", "T003O: Operation scheme not found for order type " & myoperation.auart)
        End If
        If t003o1.stsma = "" Then
            ic.ErrorMessage("", "T003O: Operation scheme (STSMA) not found for order type " & myoperation.auart)
        End If
        If t003o1.vrg_stsma = "" Then
            ic.ErrorMessage("", "T003O: Operation scheme (VRG_STSMA) not found for order type " & myoperation.auart)
        End If
        Dim userstat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_STO")

        Dim tj30t1 As New tj30t
        ' Both lookups use the fixed language code 'D' and double any single quote in the values
        ' so the text is safe inside the quoted WHERE literal.
        tj30t1.ic.RfcDatabaseSelect("WHERE STSMA = '" & Replace(t003o1.stsma, "'", "''") & "' AND SPRAS = 'D' AND TXT04 = '" & Replace(userstat, "'", "''") & "'", False, "")
        old_estat = tj30t1.estat
        ' The same tj30t object is reused for the second query; old_estat has already been saved
        ' from the first one.
        tj30t1.ic.RfcDatabaseSelect("WHERE STSMA = '" & Replace(t003o1.vrg_stsma, "'", "''") & "' AND SPRAS = 'D' AND TXT04 = '" & Replace(userstat, "'", "''") & "'", False, "")

        ' A blank status code from the operation scheme ends the method before anything is sent.
        If tj30t1.estat.Trim = "" Then
            ic.ErrorMessage("", "Internal error, user status " & userstat & " not found in schema " & t003o1.vrg_stsma & " language:DE")
            Exit Sub
        End If

        new_estat = tj30t1.estat

        ' Parameters: order and operation number, objnrk, objnrv, old and new status code.
        CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr
        CType(rfc_input.AddNew, simplestring).content = myoperation.vornr
        CType(rfc_input.AddNew, simplestring).content = myoperation.objnrk
        CType(rfc_input.AddNew, simplestring).content = myoperation.objnrv
        CType(rfc_input.AddNew, simplestring).content = old_estat
        CType(rfc_input.AddNew, simplestring).content = new_estat

        ic.RfcRequest("CIS.SERVICE_CANCEL_OPERATION", "S", rfc_input, rfc_output, True, "") 'ACHTUNG: Komponenten könnten reserviert sein!
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        ' Return codes: 0 means done, -1 a general error, -2 the ERRSTAT reply, and 1 when an INFO
        ' row reports ORDER_CANCELLED. An error row ends the loop at once.
        para.rc = 0
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            If fields(0).Trim() = "ERR" Then
                para.rc = -1
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            ElseIf fields(0).Trim() = "ERRSTAT" Then
                para.rc = -2
                ic.ErrorMessage("OPERATION_NO_CANCEL_COMPONENTS", fields(1).Trim)
                Exit Sub
            ElseIf fields(0).Trim() = "INFO" Then
                If fields(1).Trim() = "ORDER_CANCELLED" Then
                    para.rc = 1
                End If
            End If
        Next
        ' Reached only when no error row came back; the cleared statlist marks the list row as
        ' changed locally.
        oper.statlist = ""
    End Sub
    ''' <summary>
    ''' Creates a new event from myoperation's order type, work center, planned times, status and
    ''' configured plant, followed by the counted line block of the second long text. The first ERR
    ''' row in the reply is raised as an error.
    ''' </summary>
    Public Sub create_event()
        rfc_input.Clear()
        rfc_output.Clear()

        CType(rfc_input.AddNew, simplestring).content = myoperation.auart
        CType(rfc_input.AddNew, simplestring).content = myoperation.arbid
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntanf.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntanz
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntend.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntenz
        CType(rfc_input.AddNew, simplestring).content = myoperation.newappstat
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKS")

        ' The line block is built as in change_order: a count first, then each line with trailing
        ' spaces and CR and LF removed.
        Dim sv() As String = myoperation.longtextv.Split(vbNewLine)

        CType(rfc_input.AddNew, simplestring).content = sv.Count.ToString
        For Each svline As String In sv
            CType(rfc_input.AddNew, simplestring).content = svline.TrimEnd.Replace(vbCr, "").Replace(vbLf, "")
        Next

        ic.RfcRequest("CIS.SERVICE_CREATE_EVENT", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            If fields(0).Trim = "ERR" Then
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same as create_event, but the first parameter is the order number, so the event is attached
    ''' to an existing order through its own remote function.
    ''' </summary>
    Public Sub create_event_in_order()
        rfc_input.Clear()
        rfc_output.Clear()

        CType(rfc_input.AddNew, simplestring).content = myoperation.aufnr
        CType(rfc_input.AddNew, simplestring).content = myoperation.arbid
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntanf.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntanz
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntend.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = myoperation.ntenz
        CType(rfc_input.AddNew, simplestring).content = myoperation.newappstat
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKS")

        Dim sv() As String = myoperation.longtextv.Split(vbNewLine)

        CType(rfc_input.AddNew, simplestring).content = sv.Count.ToString
        For Each svline As String In sv
            CType(rfc_input.AddNew, simplestring).content = svline.TrimEnd.Replace(vbCr, "").Replace(vbLf, "")
        Next

        ic.RfcRequest("CIS.SERVICE_CREATE_EVENT_IN_ORDER", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            If fields(0).Trim = "ERR" Then
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            End If
        Next

    End Sub


    ''' <summary>
    ''' Fills userpara for the settings screen. arbidlist comes from the user record and the other
    ''' values from configuration; save_usersettings writes back only arbidlist.
    ''' </summary>
    Public Sub read_usersettings()
        userpara.arbidlist = myuser.rs_arbidlist
        userpara.werks = dictionary.GetItem("CONFIG_SERVICE_WERKS")
        userpara.kokrs = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        userpara.verwe = dictionary.GetItem("CONFIG_SERVICE_VERWE")
        userpara.auartlist = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST")
        userpara.auartevent = dictionary.GetItem("CONFIG_SERVICE_AUARTEVENT")
        userpara.auartlistconf = dictionary.GetItem("CONFIG_SERVICE_AUARTLISTCONF")
        userpara.refreshtime = dictionary.GetItem("CONFIG_SERVICE_REFRESHTIME")

    End Sub

    ''' <summary>
    ''' Only the work-center list is stored on the user; the configuration values in userpara are
    ''' not written back.
    ''' </summary>
    Public Sub save_usersettings()
        myuser.rs_arbidlist = userpara.arbidlist
        myuser.save_usersettings()
    End Sub

    Public Sub build_myuser()
        ' The veltemex object is created and configured only when missing, and only then are
        ' AddRefObject calls made on it and on dictionary.
        If mys10cis Is Nothing Then
            mys10cis = New veltemex
            mys10cis.ic.AddRefObject()
            dictionary.ic.AddRefObject()
            mys10cis.load_config_ini()
        End If
        ' Runs in both cases, so myuser always follows the shared veltemex object.
        myuser = mys10cis.myuser
    End Sub
    ''' <summary>
    ''' Reads the own workplace and the own order from the dictionary. The order entry must have the
    ''' form "order:operation", optionally with trailing semicolons. For example, " 1000:0010; "
    ''' trims to "1000:0010" and yields myaufnr "1000" and myvornr "0010".
    ''' </summary>
    Public Sub build_serviceparameters()
        myworkplace = dictionary.GetItem("/GUIXT/SIS001")
        If myworkplace = "" Then
            ic.ErrorMessage("OWN_WORKPLACE_NOT_SPECIFIED")
        End If
        Dim s As String = dictionary.GetItem("/GUIXT/SIS004")
        If s = "" Then
            ic.ErrorMessage("OWN_ORDER_NOT_SPECIFIED")
        End If
        ' Trailing semicolons are removed before splitting at ':', so the entry must contain
        ' exactly one colon.
        s = s.Trim.TrimEnd(New Char() {";"c})
        Dim ss() As String = s.Split(":"c)
        If ss.Length <> 2 Then
            ic.ErrorMessage("OWN_ORDER_WRONG_FORMAT")
        End If
        myaufnr = ss(0)
        myvornr = ss(1)
    End Sub
    ''' <summary>
    ''' Builds the activity-type dropdown, using the folder cache keyed by session language and
    ''' controlling area. On a cache miss the types come either from a table select of all currently
    ''' valid entries or, when an activity group is configured, from the group read function; the
    ''' result is then exported to the cache. Each item reads "lstar ltext-&gt;lstar", and items are
    ''' joined with "|".
    ''' </summary>
    Public Sub build_dropdown_lstarabs()
        Dim kokrs As String = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        Dim foldername As String = "CIS.DROPDOWNLIST_LSTARABS." & ic.Session.Language & "." & kokrs
        If Not s10foldercache.Import(all_lstar, foldername) Then
            Dim lstargrpabs As String = dictionary.GetItem("CONFIG_SERVICE_LSTARGROUPABS")
            If lstargrpabs = "" Then
                ' Without a configured group, every activity type in the session language whose
                ' validity end is not before today is selected.
                all_lstar.RfcDatabaseSelect("SPRAS = '" & ic.Session.SAPLanguageInt & "' AND DATBI GE SY-DATUM", 0, False, "")
            Else
                rfc_input.Clear()
                rfc_output.Clear()
                CType(rfc_input.AddNew, simplestring).content = kokrs
                CType(rfc_input.AddNew, simplestring).content = lstargrpabs
                ic.RfcRequest("CIS.SERVICE_READ_ACTIVITYGROUP", "S", rfc_input, rfc_output, False, "")
                all_lstar.Clear()
                Dim line As simplestring
                Dim fields() As String
                Dim c As cslt
                For Each line In rfc_output
                    fields = line.content.Split(vbTab)
                    c = CType(all_lstar.AddNew, cslt)
                    c.spras = ic.Session.SAPLanguageInt
                    c.kokrs = kokrs
                    c.lstar = fields(0).Trim
                    ' Rows from the group function carry no validity date, so today is used.
                    c.datbi = Date.Today
                    c.ktext = fields(1).Trim
                    c.ltext = fields(2).Trim
                Next
            End If
            ' Exported only after a cache miss, so the cached list stays as it was until the
            ' folder is gone.
            s10foldercache.Export(all_lstar, foldername)
        End If

        ' absence_lstartext reads the same all_lstar list, so it depends on this method having
        ' run.
        Dim sl As New List(Of String)
        Dim a As cslt
        For Each a In all_lstar
            sl.Add(a.lstar & " " & a.ltext & "->" & a.lstar)
        Next
        dropdown_lstarabs = String.Join("|", sl.ToArray)
    End Sub
    ''' <summary>
    ''' Restores the last interval from history when none is set and falls back to "CD", for which
    ''' build_operationsdb keeps both dates at today.
    ''' </summary>
    Public Sub build_opsinterval()
        If opsinterval = "" Then
            Slot.opsinterval.FromHistory(0, Nothing)
            If opsinterval = "" Then
                opsinterval = "CD"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same default as build_opsinterval, for the absence interval used by build_absences.
    ''' </summary>
    Public Sub build_absinterval()
        If absinterval = "" Then
            Slot.absinterval.FromHistory(0, Nothing)
            If absinterval = "" Then
                absinterval = "CD"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the absences booked on the own order and operation for the interval chosen in
    ''' absinterval, parses them with fill_rs09 and sorts them.
    ''' </summary>
    Public Sub build_absences()
        rfc_input.Clear()
        rfc_output.Clear()
        Dim d1 As DateTime = Date.Today
        Dim d2 As DateTime = Date.Today
        ' Interval codes, all starting from today: ALL spans 50 years back and ahead, Y3, Y1, M6,
        ' D30 and D7 reach back from today to today, CM covers the current month, CW the current
        ' Monday to Sunday, and F runs from today 50 years ahead. CD and any unknown code give
        ' today only.
        Select Case absinterval
            Case "ALL"
                d1 = d1.AddYears(-50)
                d2 = d2.AddYears(50)
            Case "Y3"
                d1 = d1.AddYears(-3)
            Case "Y1"
                d1 = d1.AddYears(-1)
            Case "M6"
                d1 = d1.AddMonths(-6)
            Case "D30"
                d1 = d1.AddDays(-30)
            Case "CM"
                ' For a 30-day month, d1 is day 1 and d2 is day 1 plus one month minus one day,
                ' which is day 30.
                d1 = New DateTime(d1.Year, d1.Month, 1)
                d2 = d1.AddMonths(1).AddDays(-1)
            Case "D7"
                d1 = d1.AddDays(-7)
            Case "CW"
                ' DayOfWeek runs from 0 for Sunday to 6 for Saturday. For a Wednesday (3), (3 + 6)
                ' Mod 7 moves two days back to Monday, and a Sunday moves six days back.
                d1 = d1.AddDays(-((CInt(d1.DayOfWeek) + 6) Mod 7))
                d2 = d1.AddDays(6)
            Case "CD"

            Case "F"
                d2 = d2.AddYears(50)
        End Select
        CType(rfc_input.AddNew, simplestring).content = d1.ToString("yyyyMMdd") 'date1
        CType(rfc_input.AddNew, simplestring).content = d2.ToString("yyyyMMdd") 'date2
        ' Absences are read for the own order and operation set by build_serviceparameters.
        CType(rfc_input.AddNew, simplestring).content = myaufnr  'aufnr
        CType(rfc_input.AddNew, simplestring).content = myvornr  'vornr
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")  'kokrs

        ic.RfcRequest("CIS.SERVICE_ABSENCES", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        absences.Clear()
        Dim line As simplestring
        Dim fields() As String
        Dim m As rs09
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            m = CType(absences.AddNew, rs09)
            fill_rs09(m, fields)
        Next

        sort_absences()

        rfc_input.Clear()
        rfc_output.Clear()
    End Sub
    Public Sub sort_absences()
        ' absences_sort holds the sort key string used by the list's Sort.
        absences.Sort(absences_sort)
    End Sub

    ''' <summary>
    ''' Pads the absence entry grid to at least four rows; existing rows are kept. Only a row added
    ''' to an empty grid gets today's date in its three forms, so with one existing row three blank
    ''' rows are added. changelevel goes up on every call.
    ''' </summary>
    Public Sub build_absencesinp()
        Do While absencesinp.Count < 4
            Dim m As New rs09

            If absencesinp.Count = 0 Then
                m.isdd = Date.Today
                m.isddymd = Date.Today.ToString("yyyy-MM-dd")
                m.isdd2 = DateOutput(Date.Today)
            End If
            absencesinp.Add(m)
        Loop
        changelevel += 1
    End Sub
    ''' <summary>
    ''' Resets the grid to four rows, the first set to today, and clears the last report.
    ''' </summary>
    Public Sub clear_absences()
        absencesinp.Clear()
        build_absencesinp()
        absences_report_html = ""
    End Sub
    ''' <summary>
    ''' Runs every check and builds the report without booking anything.
    ''' </summary>
    Public Sub check_absences()
        save_absences_int(False)
    End Sub
    ''' <summary>
    ''' Runs the same checks and then books the absences.
    ''' </summary>
    Public Sub save_absences()
        save_absences_int(True)
    End Sub
    ''' <summary>
    ''' Handles every filled entry row in two passes. The first pass derives dates and times, checks
    ''' them locally and asks a remote check function, stopping at the first reply text. The second
    ''' pass runs only after absences_check_intersect and hands each row to confirm_absence, which
    ''' adds to the HTML report and books when dosave is True. The report heading is written first
    ''' so both passes can append to it.
    ''' </summary>
    Public Sub save_absences_int(dosave As Boolean)

        absences_report_html = "<div style='font-size:16px; margin-bottom:4px;'>"
        absences_report_html &= HttpUtility.HtmlEncode(ic.MessageText("ABSCENCE_CONFIRMATIONS"))
        absences_report_html &= "</div>"

        ' The dictionary value is checked only for being set; it is not used further here.
        Dim abwesenheitPlaceholderTask As String = dictionary.GetItem("/GUIXT/SIS002")
        If abwesenheitPlaceholderTask = "" Then
            ic.ErrorMessage("ABSENCES_MISSING_SIS002")
        End If
        For Each r As rs09 In absencesinp
            ' A row counts as filled when either form of the start date has text; other rows are
            ' skipped in both passes.
            If r.isdd2 <> "" OrElse r.isddymd <> "" Then
                'Check field contents
                r.idaur = 0
                r.idaue = getMeasureUnit("STD", "")
                ' The yyyy-MM-dd input takes precedence for the start date.
                If r.isddymd = "" Then
                    r.isdd = parseDate(r.isdd2)
                Else
                    r.isdd = parseDate(r.isddymd)
                End If
                ' For the end date the displayed-format input is tried first, then the yyyy-MM-dd
                ' input. Without either, the absence ends on its start day.
                If r.iedd2 <> "" Then
                    r.iedd = parseDate(r.iedd2)
                Else
                    If r.ieddymd <> "" Then
                        r.iedd = parseDate(r.ieddymd)
                    Else
                        r.iedd = r.isdd
                    End If
                End If

                ' Values starting with "A" are slot codes; other values are plain times. An empty
                ' start with a code at the end takes over that code.
                If r.isdz_sel = "" AndAlso r.iedz_sel.StartsWith("A") Then
                    r.isdz_sel = r.iedz_sel
                End If

                ' With no times at all, the row gets slot A3.
                If r.isdz_sel = "" AndAlso r.iedz_sel = "" Then
                    r.isdz_sel = "A3"
                End If

                ' A code on one side requires the same code or nothing on the other; nothing is
                ' filled from the other side. For example, A1 with A2 raises ABSENCES_WRONG_TIME.
                If r.isdz_sel.StartsWith("A") Then
                    If r.iedz_sel = "" Then
                        r.iedz_sel = r.isdz_sel
                    Else
                        If r.iedz_sel <> r.isdz_sel Then
                            ic.ErrorMessage("ABSENCES_WRONG_TIME")
                        End If
                    End If
                End If

                If r.iedz_sel.StartsWith("A") Then
                    If r.isdz_sel = "" Then
                        r.isdz_sel = r.iedz_sel
                    Else
                        If r.isdz_sel <> r.iedz_sel Then
                            ic.ErrorMessage("ABSENCES_WRONG_TIME")
                        End If
                    End If
                End If

                ' Plain times must rise when compared as strings: "0800" to "1200" passes, while
                ' "1200" to "0800" or two equal times fail. An empty end is allowed here and is
                ' caught later as a missing end time.
                If Not r.iedz_sel.StartsWith("A") Then
                    If r.isdz_sel >= r.iedz_sel Then
                        If r.iedz_sel <> "" Then
                            ic.ErrorMessage("ABSENCES_WRONG_TIME")
                        End If
                    End If
                End If

                'Determine the time customisation
                Select Case r.isdz_sel
                    ' Slot codes set both times: A1 gives 0730 to 1145, A2 gives 1300 to 1645 and
                    ' A3 gives 0730 to 1600. A plain value sets only its own side.
                    Case "A1"
                        r.isdz = "0730"
                        r.iedz = "1145"
                    Case "A2"
                        r.isdz = "1300"
                        r.iedz = "1645"
                    Case "A3"
                        r.isdz = "0730"
                        r.iedz = "1600"
                    Case Else
                        r.isdz = r.isdz_sel
                End Select

                ' Repeats the mapping for the end selection, so a code on either side sets both
                ' times, and a plain end value overrides only the end time.
                Select Case r.iedz_sel
                    Case "A1"
                        r.isdz = "0730"
                        r.iedz = "1145"
                    Case "A2"
                        r.isdz = "1300"
                        r.iedz = "1645"
                    Case "A3"
                        r.isdz = "0730"
                        r.iedz = "1600"
                    Case Else
                        r.iedz = r.iedz_sel
                End Select

                'check
                If r.isdd > r.iedd Then
                    ic.ErrorMessage("ABSENCES_WRONG_TIME")
                End If

                ' An absence over several days must use slot A3.
                If r.isdd <> r.iedd AndAlso r.isdz_sel <> "A3" Then
                    ic.ErrorMessage("ABSENCES_WHOLE_DAY")
                End If

                If r.isdz = "" Then
                    ic.ErrorMessage("ABSENCES_MISSING_ISDZ")
                End If

                If r.iedz = "" Then
                    ic.ErrorMessage("ABSENCES_MISSING_IEDZ")
                End If

                If r.learr = "" Then
                    ic.ErrorMessage("ABSENCES_MISSING_LEAR")
                End If

                rfc_input.Clear()
                rfc_output.Clear()
                ' Parameters: personnel number, activity type, start date, start time padded with
                ' zeros to six digits ("0730" becomes "073000"), end date and time, and the
                ' configured holiday activity list.
                CType(rfc_input.AddNew, simplestring).content = mys10cis.myuser.mypernr
                CType(rfc_input.AddNew, simplestring).content = r.learr
                CType(rfc_input.AddNew, simplestring).content = r.isdd.ToString("yyyyMMdd")
                CType(rfc_input.AddNew, simplestring).content = r.isdz.ToString.PadRight(6, "0")
                CType(rfc_input.AddNew, simplestring).content = r.iedd.ToString("yyyyMMdd")
                CType(rfc_input.AddNew, simplestring).content = r.iedz.ToString.PadRight(6, "0")
                CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_LSTARHOLIDAY")
                ic.RfcRequest("CISADDON.CHECK_CONFIRMATION_TIME", "S", rfc_input, rfc_output, False, "")
                ' Reply rows are joined; any text becomes the report and stops the whole method,
                ' so no row is booked, even one checked earlier.
                Dim l As String = ""
                For Each line As simplestring In rfc_output
                    l &= line.content.TrimEnd
                Next
                If l <> "" Then
                    absences_report_html = l
                    ic.InfoMessage("ABSENCES_WRONG_TIME")
                    Exit Sub
                End If
            End If
        Next
        ' Overlaps between grid rows are checked only after every row has passed the remote check.
        absences_check_intersect()


        For Each r As rs09 In absencesinp

            If r.isdd2 <> "" OrElse r.isddymd <> "" Then
                confirm_absence(r, dosave)
                ' After a booking the row is cleared and absences reloaded, so the next row's
                ' booking is followed by a fresh list.
                If dosave Then
                    r.ic.Clear()
                    changelevel += 1
                    build_absences()
                End If
            End If


        Next


    End Sub
    ''' <summary>
    ''' Splits one absence into segments of consecutive working days, leaving out weekends and
    ''' public holidays, unless its activity type is in the configured holiday list; those are
    ''' booked as one unbroken span. Each segment is a copy of r with its own dates and recomputed
    ''' hours, appended to absencessplit and to the HTML report, and holidays in the range are shown
    ''' in red. For example, Thursday to Tuesday with a holiday on Monday gives Thursday to Friday
    ''' and Tuesday, with Monday listed as a holiday.
    ''' </summary>
    Public Sub confirm_absence(r As rs09, dosave As Boolean)

        Dim pernr As String = mys10cis.myuser.mypernr
        absencessplit.Clear()

        absences_report_html &= "<table style='margin-top:8px; border: 1px solid #c0c0c0;'>"

        ' Holidays come from the holiday function with an empty fourth parameter, unlike
        ' build_t12, which passes a holiday calendar id. Two rows with the same date would make
        ' Dictionary.Add throw.
        Dim holidayDictionary As New Dictionary(Of DateTime, String)
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = r.isdd.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = r.iedd.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_HCI")
        CType(rfc_input.AddNew, simplestring).content = ""
        ic.RfcRequest("CIS.GET_HOLIDAYS", "S", rfc_input, rfc_output, False, "")
        For Each line As simplestring In rfc_output
            Dim fields() As String = line.content.Split(vbTab)
            holidayDictionary.Add(parseDate(fields(0)), fields(1).Trim)
        Next

        Dim currentdate As DateTime = r.isdd
        ' A new DateTime equals DateTime.MinValue, which marks "no open segment" throughout the
        ' loop.
        Dim rangeStartDate As DateTime = New DateTime
        Dim rangeEndDate As DateTime = New DateTime
        ' True when the configured holiday activity list contains the activity type as text; such
        ' absences cover weekends and holidays too.
        Dim isHoliday As Boolean = dictionary.GetItem("CONFIG_SERVICE_LSTARHOLIDAY").Contains(r.learr)
        Do Until currentdate > r.iedd
            If Not isHoliday Then
                If currentdate.DayOfWeek = DayOfWeek.Saturday OrElse currentdate.DayOfWeek = DayOfWeek.Sunday OrElse holidayDictionary.ContainsKey(currentdate) Then
                    'add the absence before to the split list
                    If rangeStartDate <> DateTime.MinValue And rangeEndDate <> DateTime.MinValue Then
                        Dim spl As rs09 = CType(absencessplit.AddNew, rs09)
                        spl.ic.Copy(r)
                        spl.isdd = rangeStartDate
                        spl.iedd = rangeEndDate
                        ' calculate_ismnw recomputes the hours for the segment's own dates.
                        spl.calculate_ismnw()

                        absences_report_html &= "<tr>"
                        absences_report_html &= "<td style='width:360px;'>" & mys10cis.DayName(spl.isdd) & ", " & DateOutput(spl.isdd) & " " & spl.isdz_out
                        ' A segment of one day with equal start and end time shows a single point
                        ' in time; otherwise start and end are shown, with the end day named only
                        ' when it differs.
                        If spl.isdd <> spl.iedd OrElse spl.isdz <> spl.iedz Then
                            absences_report_html &= " - "
                            If spl.isdd <> spl.iedd Then
                                absences_report_html &= mys10cis.DayName(spl.iedd) & ", " & DateOutput(spl.iedd)
                            End If
                            absences_report_html &= " " & spl.iedz_out
                        End If

                        absences_report_html &= "</td>"
                        absences_report_html &= "<td style='width:50px; text-align:right; padding-right:4px;'>" & decformat(spl.ismnw, "N1") & "</td>"
                        absences_report_html &= "<td style='width:50px;'>" & spl.ismne_out & "</td>"
                        absences_report_html &= "<td style='width:240px;'>" & HttpUtility.HtmlEncode(absence_lstartext(spl.learr)) & "</td>"
                        absences_report_html &= "<td style='width:240px;'>" & HttpUtility.HtmlEncode(spl.ltxa1) & "</td>"
                        absences_report_html &= "</tr>"

                        ' Resetting to MinValue lets the next working day open a new segment.
                        rangeStartDate = DateTime.MinValue
                        rangeEndDate = DateTime.MinValue
                    End If


                    ' Only holidays get a report line; weekend days are skipped silently.
                    If holidayDictionary.ContainsKey(currentdate) Then
                        absences_report_html &= "<tr>"
                        absences_report_html &= "<td style='width:360px; color:red;'>" & mys10cis.DayName(currentdate) & ", " & DateOutput(currentdate) & "</td>"
                        absences_report_html &= "<td style='width:50px;'></td>"
                        absences_report_html &= "<td style='width:50px;'></td>"
                        absences_report_html &= "<td style='width:240px;color:red;'>" & HttpUtility.HtmlEncode(holidayDictionary(currentdate)) & "</td>"
                        absences_report_html &= "<td style='width:240px;'></td>"
                        absences_report_html &= "</tr>"
                    End If

                Else
                    ' A working day opens a segment if none is open and always moves its end
                    ' forward.
                    If rangeStartDate = DateTime.MinValue Then
                        rangeStartDate = currentdate
                    End If
                    rangeEndDate = currentdate
                End If
            Else
                If rangeStartDate = DateTime.MinValue Then
                    rangeStartDate = currentdate
                End If
                rangeEndDate = currentdate
            End If
            currentdate = currentdate.AddDays(1)
        Loop


        ' Closes the segment still open when the range ends on a working day.
        If rangeStartDate <> DateTime.MinValue And rangeEndDate <> DateTime.MinValue Then
            Dim spl As rs09 = CType(absencessplit.AddNew, rs09)
            spl.ic.Copy(r)
            spl.isdd = rangeStartDate
            spl.iedd = rangeEndDate
            spl.calculate_ismnw()

            absences_report_html &= "<tr>"
            absences_report_html &= "<td style='width:360px;'>" & mys10cis.DayName(spl.isdd) & ", " & DateOutput(spl.isdd) & " " & spl.isdz_out
            If spl.isdd <> spl.iedd OrElse spl.isdz <> spl.iedz Then
                absences_report_html &= " - "
                If spl.isdd <> spl.iedd Then
                    absences_report_html &= mys10cis.DayName(spl.iedd) & ", " & DateOutput(spl.iedd)
                End If
                absences_report_html &= " " & spl.iedz_out
            End If
            absences_report_html &= "</td>"
            absences_report_html &= "<td style='width:50px; text-align:right; padding-right:4px;'>" & decformat(spl.ismnw, "N1") & "</td>"
            absences_report_html &= "<td style='width:50px;'>" & spl.ismne_out & "</td>"
            absences_report_html &= "<td style='width:240px;'>" & HttpUtility.HtmlEncode(absence_lstartext(spl.learr)) & "</td>"
            absences_report_html &= "<td style='width:240px;'>" & HttpUtility.HtmlEncode(spl.ltxa1) & "</td>"
            absences_report_html &= "</tr>"

        End If


        absences_report_html &= "</table>"

        ' Booking happens per segment, each with the own order and operation and the user's
        ' personnel number.
        If dosave Then
            For Each sr As rs09 In absencessplit
                sr.confirm_absence(myaufnr, myvornr, pernr)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Raises an error for every pair of grid rows whose date-time spans overlap. It ignores rows
    ''' whose activity type is in the configured holiday list and, on the outer side, rows without a
    ''' valid start date or with an empty time selection. A pair in which both rows pass the outer
    ''' checks is reported once from each side.
    ''' </summary>
    Public Sub absences_check_intersect()
        Dim lstarlist As String = dictionary.GetItem("CONFIG_SERVICE_LSTARHOLIDAY")
        Dim m As rs09
        For Each m In absencesinp
            If isValidDate(m.isdd) AndAlso m.isdz_sel.Trim <> "" AndAlso m.iedz_sel.Trim <> "" AndAlso Not lstarlist.Contains(m.learr) Then
                Dim dd1 As DateTime = dateSetTime(m.isdd, m.isdz)
                Dim dd2 As DateTime = dateSetTime(m.iedd, m.iedz)
                For Each m2 As rs09 In absencesinp
                    Dim d1 As DateTime = dateSetTime(m2.isdd, m2.isdz)
                    Dim d2 As DateTime = dateSetTime(m2.iedd, m2.iedz)
                    If m IsNot m2 AndAlso Not lstarlist.Contains(m2.learr) Then
                        ' The spans overlap when each starts before the other ends, so adjoining
                        ' spans do not clash: 0730 to 1145 against 1145 to 1600 fails the test
                        ' because 1145 is not earlier than 1145.
                        Dim t_intersect As Boolean = dd1 < d2 AndAlso d1 < dd2 'intersection criterium
                        If t_intersect Then
                            Dim s1 As String = dd1.ToShortDateString & " " & dd1.ToShortTimeString & " - " & dd2.ToShortDateString & " " & dd2.ToShortTimeString
                            Dim s2 As String = d1.ToShortDateString & " " & d1.ToShortTimeString & " - " & d2.ToShortDateString & " " & d2.ToShortTimeString
                            ic.ErrorMessage("ABSENCES_TIMEINTERSECT", s1, s2)
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the long text of the activity type from all_lstar, or the code itself when the type
    ''' is not there.
    ''' </summary>
    Public Function absence_lstartext(lstar As String) As String
        Dim l1 As cslt
        For Each l1 In all_lstar
            If l1.lstar = lstar Then
                Return l1.ltext
            End If
        Next
        Return lstar
    End Function


    ''' <summary>
    ''' Switches the list view and loads its data: "1" confirmations, "2" goods movements, "3"
    ''' reservations when a movement type for reservations is configured, otherwise purchase
    ''' requisitions. listpartex records which variant of part 3 was chosen, and the reservation and
    ''' requisition loaders check it.
    ''' </summary>
    Public Sub change_listpart()
        Select Case listpart
            Case "1"
                listpartex = "1"
                build_confirmationsdb()
            Case "2"
                listpartex = "2"
                build_movementsdb()
            Case "3"
                If dictionary.GetItem("CONFIG_SERVICE_BWARTRES").Trim <> "" Then
                    listpartex = "3A" 'Reservierungen
                    build_reservationsdb()
                Else
                    listpartex = "3B" 'Bestellanforderungen (PUR)
                    build_requisitionsdb()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads the user's own confirmations for the list date range, drops zero amounts, applies the
    ''' configured activity-type filter, then sorts and filters them into the display list. Both
    ''' lists are cleared first, so any other list part leaves them empty.
    ''' </summary>
    Public Sub build_confirmationsdb()
        confirmationsdb.Clear()
        confirmations.Clear()
        If listpart <> "1" Then
            Exit Sub
        End If

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = listdate_from.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = listdate_to.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = mys10cis.myuser.mypernr
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")

        ic.RfcRequest("CIS.SERVICEORDER_CONFIRMATIONS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            Dim m As New rs09
            fill_rs09(m, fields)
            If m.ismnw = 0 Then
                Continue For
            End If
            ' The filter is a comma list in which entries starting with "-" exclude a type, and
            ' any plain entry turns the list into an allow list. With "A,B,-C", type A is kept, D
            ' is dropped because it is not allowed, and C is dropped as excluded. With "-C" alone,
            ' every type except C is kept; an empty value or "*" keeps all.
            Dim s1 As String = dictionary.GetItem("CONFIG_SERVICE_LSTARSELECT")
            If s1 <> "" AndAlso s1 <> "*" Then
                Dim positiveListFound As Boolean = False
                Dim positiveListFound2 As Boolean = False
                Dim negativeListFound As Boolean = False
                For Each sa As String In s1.Split(","c)
                    If sa.StartsWith("-") Then
                        If m.learr = sa.Substring(1) Then
                            negativeListFound = True
                        End If
                    Else
                        positiveListFound = True
                        If m.learr = sa Then
                            positiveListFound2 = True
                        End If
                    End If
                Next
                If positiveListFound AndAlso Not positiveListFound2 Then
                    Continue For
                End If
                If negativeListFound Then
                    Continue For
                End If
            End If
            confirmationsdb.Add(m)
        Next
        ' Sorting also rebuilds the display list through filter_confirmations.
        sort_confirmations()
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub
    Public Sub sort_confirmations()
        ' confirmations_sort holds the sort key string, which filter_confirmations also reads to
        ' choose the subtotal field.
        confirmationsdb.Sort(confirmations_sort)
        filter_confirmations()
    End Sub

    ''' <summary>
    ''' Builds the display list from the sorted confirmations. It keeps rows that pass
    ''' filter_single_confirmation and, when subtotals is on, adds a subtotal whenever the leading
    ''' sort field changes, followed by an empty spacer row. A grand total closes the list. Subtotal
    ''' and total rows are fresh rs09 objects with selected cells in red. Amounts are in hours: STD
    ''' and H add as they are, MIN is divided by 60, and other units are not counted.
    ''' </summary>
    Public Sub filter_confirmations()
        confirmations.Clear()
        Dim total1 As New rs09
        Dim subtotal1 As New rs09
        Dim mne_std As String = "STD"
        Dim mne_h As String = "H"
        Dim mne_min As String = "MIN"

        total1.ismne = mne_std
        subtotal1.ismne = total1.ismne

        Dim isdd_current As String = ""
        Dim learr_current As String = ""
        For Each r As rs09 In confirmationsdb
            If filter_single_confirmation(r) Then

                ' Only the block whose field matches the start of confirmations_sort acts; sorting
                ' by learr, rows A 2h, A 1h, B 30 MIN give "A 2, A 1, subtotal 3, spacer, B 30
                ' MIN", then the final subtotal 0.5, spacer and total 3.5.
                If subtotals Then
                    If confirmations_sort.StartsWith("learr") Then
                        If subtotal1.learr <> r.learr Then
                            ' A subtotal is emitted only when it has a positive amount; otherwise
                            ' the running object just takes the new key value.
                            If subtotal1.ismnw > 0 Then
                                subtotal1.Slot.learr.Color = RGB(200, 0, 0)
                                subtotal1.Slot.learrt.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                subtotal1.ismne = total1.ismne
                            End If
                            subtotal1.learr = r.learr
                            subtotal1.learrt = r.learrt
                        End If
                    End If
                    If confirmations_sort.StartsWith("isdd") Then
                        If subtotal1.isdd <> r.isdd Then
                            If subtotal1.ismnw > 0 Then
                                subtotal1.Slot.isdd.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                subtotal1.ismne = total1.ismne
                            End If
                            subtotal1.isdd = r.isdd
                        End If
                    End If
                    If confirmations_sort.StartsWith("aufnr") Then
                        If subtotal1.aufnr <> r.aufnr Then
                            If subtotal1.ismnw > 0 Then
                                subtotal1.Slot.aufnr_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                subtotal1.ismne = total1.ismne
                            End If
                            subtotal1.aufnr = r.aufnr
                        End If
                    End If
                    If confirmations_sort.StartsWith("name1") Then
                        If subtotal1.name1 <> r.name1 Then
                            If subtotal1.ismnw > 0 Then
                                subtotal1.Slot.name1.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                subtotal1.ismne = total1.ismne
                            End If
                            subtotal1.name1 = r.name1
                        End If
                    End If
                    If confirmations_sort.StartsWith("eqktx") Then
                        If subtotal1.eqktx <> r.eqktx Then
                            If subtotal1.ismnw > 0 Then
                                subtotal1.Slot.eqktx.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
                                subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                confirmations.Add(subtotal1)
                                subtotal1 = New rs09
                                subtotal1.ismne = total1.ismne
                            End If
                            subtotal1.eqktx = r.eqktx
                        End If
                    End If
                End If

                confirmations.Add(r)

                ' Amounts go to the grand total and the running subtotal alike; 90 MIN adds 1.5.
                Select Case r.ismne
                    Case mne_std, mne_h
                        total1.ismnw += r.ismnw
                        subtotal1.ismnw += r.ismnw
                    Case mne_min
                        total1.ismnw += r.ismnw / 60
                        subtotal1.ismnw += r.ismnw / 60
                End Select

            End If
        Next

        ' Closes the last group; here the test is that the key field is set, not the amount, so a
        ' group of uncounted units still yields a subtotal row.
        If confirmations_sort.StartsWith("learr") AndAlso subtotal1.learr <> "" Then
            subtotal1.Slot.learr.Color = RGB(200, 0, 0)
            subtotal1.Slot.learrt.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(subtotal1)
            subtotal1 = New rs09
            confirmations.Add(subtotal1)
        End If
        If confirmations_sort.StartsWith("isdd") AndAlso isValidDate(subtotal1.isdd) Then
            subtotal1.Slot.isdd.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(subtotal1)
            subtotal1 = New rs09
            confirmations.Add(subtotal1)
        End If
        If confirmations_sort.StartsWith("aufnr") AndAlso subtotal1.aufnr <> "" Then
            subtotal1.Slot.aufnr_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(subtotal1)
            subtotal1 = New rs09
            confirmations.Add(subtotal1)
        End If
        If confirmations_sort.StartsWith("name1") AndAlso subtotal1.name1 <> "" Then
            subtotal1.Slot.name1.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(subtotal1)
            subtotal1 = New rs09
            confirmations.Add(subtotal1)
        End If
        If confirmations_sort.StartsWith("eqktx") AndAlso subtotal1.eqktx <> "" Then
            subtotal1.Slot.eqktx.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismne_out.Color = RGB(200, 0, 0)
            subtotal1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(subtotal1)
            subtotal1 = New rs09
            confirmations.Add(subtotal1)
        End If

        ' The grand total is added only when something else was added, so an empty filter result
        ' gives an empty list.
        If confirmations.Count > 0 Then
            total1.Slot.ismne_out.Color = RGB(200, 0, 0)
            total1.Slot.ismnw.Color = RGB(200, 0, 0)
            confirmations.Add(total1)
        End If

    End Sub

    ''' <summary>
    ''' "*" lets every activity type through; otherwise only an exact match passes.
    ''' </summary>
    Public Function filter_single_confirmation(r As rs09) As Boolean
        If confirmations_learr <> "*" AndAlso confirmations_learr <> r.learr Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads the goods movements for the list date range, plant, storage location and configured
    ''' movement types, parses twelve fields by position, then sorts and filters. Another list part
    ''' leaves both lists empty.
    ''' </summary>
    Public Sub build_movementsdb()
        movementsdb.Clear()
        movements.Clear()
        If listpart <> "2" Then
            Exit Sub
        End If

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = listdate_from.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = listdate_to.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("/GUIXT/SIS003")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_BWARTLIST")

        ic.RfcRequest("CIS.SERVICEORDER_MOVEMENTS", "S", rfc_input, rfc_output, True, "")

        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)

            ' Field order: document number, year, plant, source and target storage location,
            ' material number and text, quantity, unit, movement type, recipient, posting date.
            Dim mm As rs10 = CType(movementsdb.AddNew, rs10)
            mm.mblnr = fields(0).Trim
            mm.mjahr = fields(1).Trim
            mm.werks = fields(2).Trim
            mm.lgort_source = fields(3).Trim
            mm.lgort_target = fields(4).Trim
            mm.matnr = fields(5).Trim
            mm.maktx = fields(6).Trim
            mm.menge = decparse(fields(7).Trim)
            mm.meins = fields(8).Trim
            mm.bwart = fields(9).Trim
            mm.wempf = fields(10).Trim
            mm.budat = parseDate(fields(11).Trim)

        Next

        sort_movements()

        rfc_input.Clear()
        rfc_output.Clear()
    End Sub
    Public Sub sort_movements()
        movementsdb.Sort(movements_sort)
        filter_movements()
    End Sub
    ''' <summary>
    ''' Keeps rows that pass all four filters; "*" switches a filter off, and the storage-location
    ''' filter compares with the source location.
    ''' </summary>
    Public Sub filter_movements()
        movements.Clear()
        For Each r As rs10 In movementsdb
            If movements_matnr <> "*" AndAlso movements_matnr <> r.matnr Then
                Continue For
            End If
            If movements_bwart <> "*" AndAlso movements_bwart <> r.bwart Then
                Continue For
            End If
            If movements_wempf <> "*" AndAlso movements_wempf <> r.wempf Then
                Continue For
            End If
            If movements_lgort <> "*" AndAlso movements_lgort <> r.lgort_source Then
                Continue For
            End If
            movements.Add(r)
        Next
    End Sub

    ''' <summary>
    ''' Builds the activity-type filter dropdown from the loaded confirmations. If the current
    ''' selection is no longer among them, the filter resets to "*" and the list is rebuilt, so a
    ''' stale filter cannot leave the list empty.
    ''' </summary>
    Public Sub build_dropdown_confirmations_learr()
        Dim foundlearr As Boolean = (confirmations_learr = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs09
        For Each r In confirmationsdb
            lstkey.Add(r.learr)
            lsttext.Add(r.learrt)
            If Not foundlearr AndAlso r.learr = confirmations_learr Then
                foundlearr = True
            End If
        Next
        dropdown_confirmations_learr = build_dropdown(lstkey, lsttext)
        If Not foundlearr Then
            confirmations_learr = "*"
            filter_confirmations()
        End If
    End Sub

    ''' <summary>
    ''' Material filter dropdown for movements, shown as material number plus text, with the same
    ''' reset to "*" for a selection that has vanished.
    ''' </summary>
    Public Sub build_dropdown_movements_matnr()
        Dim foundmatnr As Boolean = (movements_matnr = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs10
        For Each r In movementsdb
            lstkey.Add(r.matnr)
            lsttext.Add(r.matnr_out & " " & r.maktx)
            If Not foundmatnr AndAlso r.matnr = movements_matnr Then
                foundmatnr = True
            End If
        Next
        dropdown_movements_matnr = build_dropdown(lstkey, lsttext)
        If Not foundmatnr Then
            movements_matnr = "*"
            filter_movements()
        End If
    End Sub
    ''' <summary>
    ''' Movement-type dropdown, with the same reset to "*" for a vanished selection.
    ''' </summary>
    Public Sub build_dropdown_movements_bwart()
        Dim foundbwart As Boolean = (movements_bwart = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs10
        For Each r In movementsdb
            lstkey.Add(r.bwart)
            lsttext.Add(r.bwart)
            If Not foundbwart AndAlso r.bwart = movements_bwart Then
                foundbwart = True
            End If
        Next
        dropdown_movements_bwart = build_dropdown(lstkey, lsttext)
        If Not foundbwart Then
            movements_bwart = "*"
            filter_movements()
        End If
    End Sub
    ''' <summary>
    ''' Recipient dropdown, with the same reset to "*" for a vanished selection.
    ''' </summary>
    Public Sub build_dropdown_movements_wempf()
        Dim foundwempf As Boolean = (movements_wempf = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs10
        For Each r In movementsdb
            lstkey.Add(r.wempf)
            lsttext.Add(r.wempf)
            If Not foundwempf AndAlso r.wempf = movements_wempf Then
                foundwempf = True
            End If
        Next
        dropdown_movements_wempf = build_dropdown(lstkey, lsttext)
        If Not foundwempf Then
            movements_wempf = "*"
            filter_movements()
        End If
    End Sub
    ''' <summary>
    ''' Storage-location dropdown built from the source locations, matching the field
    ''' filter_movements compares.
    ''' </summary>
    Public Sub build_dropdown_movements_lgort()
        Dim foundlgort As Boolean = (movements_lgort = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs10
        For Each r In movementsdb
            lstkey.Add(r.lgort_source)
            lsttext.Add(r.lgort_source)
            If Not foundlgort AndAlso r.lgort_source = movements_lgort Then
                foundlgort = True
            End If
        Next
        dropdown_movements_lgort = build_dropdown(lstkey, lsttext)
        If Not foundlgort Then
            movements_lgort = "*"
            filter_movements()
        End If
    End Sub

    ''' <summary>
    ''' Loads the reservations for the list date range, plant, storage location and configured
    ''' reservation movement type. It runs only when change_listpart chose the reservation variant
    ''' "3A", and parses eleven fields by position.
    ''' </summary>
    Public Sub build_reservationsdb()
        reservationsdb.Clear()
        reservations.Clear()
        If listpartex <> "3A" Then
            Exit Sub
        End If

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = listdate_from.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = listdate_to.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("/GUIXT/SIS003")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_BWARTRES")

        ic.RfcRequest("CIS.SERVICEORDER_RESERVATIONS", "S", rfc_input, rfc_output, True, "")

        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)

            Dim m As rs11 = CType(reservationsdb.AddNew, rs11)
            m.rsnum = fields(0).Trim
            m.rspos = fields(1).Trim
            m.rsart = fields(2).Trim
            m.umwrk = fields(3).Trim
            m.umlgo = fields(4).Trim
            m.bwart = fields(5).Trim
            m.matnr = fields(6).Trim
            m.maktx = fields(7).Trim
            m.bdmng = decparse(fields(8).Trim)
            m.meins = fields(9).Trim
            m.bdter = parseDate(fields(10).Trim)
        Next
        rfc_input.Clear()
        rfc_output.Clear()

        ' Runs after the parameter lists are cleared; the sort also rebuilds the filtered list.
        sort_reservations()
    End Sub

    Public Sub sort_reservations()
        reservationsdb.Sort(reservations_sort)
        filter_reservations()
    End Sub
    ''' <summary>
    ''' "*" keeps every reservation; otherwise only the selected material.
    ''' </summary>
    Public Sub filter_reservations()
        reservations.Clear()
        For Each r As rs11 In reservationsdb
            If reservations_matnr = "*" OrElse reservations_matnr = r.matnr Then
                reservations.Add(r)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Material dropdown for reservations, with the same reset to "*" for a selection that has
    ''' vanished.
    ''' </summary>
    Public Sub build_dropdown_reservations_matnr()
        Dim foundmatnr As Boolean = (reservations_matnr = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As rs11
        For Each r In reservationsdb
            lstkey.Add(r.matnr)
            lsttext.Add(r.matnr_out & " " & r.maktx)
            If Not foundmatnr AndAlso r.matnr = reservations_matnr Then
                foundmatnr = True
            End If
        Next
        dropdown_reservations_matnr = build_dropdown(lstkey, lsttext)
        If Not foundmatnr Then
            reservations_matnr = "*"
            filter_reservations()
        End If
    End Sub
    Public Sub build_requisitionsdb()
        requisitionsdb.Clear()
        requisitions.Clear()
        If listpartex <> "3B" Then
            Exit Sub
        End If
        Dim t_where As String = "WERKS = '" & Replace(dictionary.GetItem("CONFIG_SERVICE_CARPLANT"), "'", "''") & "' AND LGORT = '" & Replace(dictionary.GetItem("/GUIXT/SIS003"), "'", "''") & "' AND LFDAT between @listdate_from AND @listdate_to "
        requisitionsdb.RfcDatabaseSelect(t_where, 0, False, "")


        sort_requisitions()
    End Sub

    Public Sub sort_requisitions()
        requisitionsdb.Sort(requisitions_sort)
        filter_requisitions()

    End Sub
    ''' <summary>
    ''' Filters requisitions by processing status and material. "*" keeps every status, "0" keeps
    ''' those whose statu is not "B", "1" keeps only "B"; a value matched by no case leaves b True,
    ''' so nothing is filtered out by status.
    ''' </summary>
    Public Sub filter_requisitions()
        requisitions.Clear()
        Dim r As eban
        For Each r In requisitionsdb
            Dim b As Boolean = True
            Select Case requisitions_selstatus
                Case "*"
                    b = True
                Case "0"
                    b = (r.statu <> "B")
                Case "1"
                    b = (r.statu = "B")
            End Select
            If b Then
                If requisitions_matnr <> "*" AndAlso requisitions_matnr <> r.matnr Then
                    b = False
                End If
            End If
            If b Then
                requisitions.Add(r)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Material dropdown for requisitions using the short text txz01, with the same reset to "*"
    ''' for a vanished selection.
    ''' </summary>
    Public Sub build_dropdown_requisitions_matnr()
        Dim foundmatnr As Boolean = (requisitions_matnr = "*")
        Dim lstkey As New List(Of String)
        Dim lsttext As New List(Of String)
        Dim r As eban
        For Each r In requisitionsdb
            lstkey.Add(r.matnr)
            lsttext.Add(r.matnr_out & " " & r.txz01)
            If Not foundmatnr AndAlso r.matnr = requisitions_matnr Then
                foundmatnr = True
            End If
        Next
        dropdown_requisitions_matnr = build_dropdown(lstkey, lsttext)
        If Not foundmatnr Then
            requisitions_matnr = "*"
            filter_requisitions()
        End If
    End Sub

    ''' <summary>
    ''' Sets listdate_from and listdate_to from listinterval with the same codes as build_absences,
    ''' plus "*" for a user-given range.
    ''' </summary>
    Public Sub build_listdates()
        Dim d1 As DateTime = Date.Today
        Dim d2 As DateTime = Date.Today
        Select Case listinterval
            Case "ALL"
                d1 = d1.AddYears(-50)
                d2 = d2.AddYears(50)
            Case "Y3"
                d1 = d1.AddYears(-3)
            Case "Y1"
                d1 = d1.AddYears(-1)
            Case "M6"
                d1 = d1.AddMonths(-6)
            Case "D30"
                d1 = d1.AddDays(-30)
            Case "CM"
                d1 = New DateTime(d1.Year, d1.Month, 1)
                d2 = d1.AddMonths(1).AddDays(-1)
            Case "D7"
                d1 = d1.AddDays(-7)
            Case "CW"
                d1 = d1.AddDays(-((CInt(d1.DayOfWeek) + 6) Mod 7))
                d2 = d1.AddDays(6)
            Case "CD"

            Case "F"

                d2 = d2.AddYears(50)
            Case "*"
                ' The custom range comes from yyyy-MM-dd text; ParseExact throws on any other
                ' format. Empty text keeps the earlier listdate1 or listdate2.
                If listdate1ymd.Trim <> "" Then
                    listdate1 = DateTime.ParseExact(listdate1ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                End If
                If listdate2ymd.Trim <> "" Then
                    listdate2 = DateTime.ParseExact(listdate2ymd.Trim, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                End If
                ' A valid first date alone gives a one-day range; with both valid the range runs
                ' from the first to the second. Without a valid first date the range stays at
                ' today.
                If isValidDate(listdate1) Then
                    d1 = listdate1
                    d2 = listdate1
                    If isValidDate(listdate2) Then
                        d2 = listdate2
                    End If
                End If
        End Select

        listdate_from = d1
        listdate_to = d2
    End Sub

    ''' <summary>
    ''' Loads the operations of the own workplace for opsinterval into operationsdb, dropping rows
    ''' flagged suppress_in_list, and sorts. It uses the same selection function as
    ''' select_operations with the second order-type list.
    ''' </summary>
    Public Sub build_operationsdb()
        rfc_input.Clear()
        rfc_output.Clear()
        Dim d1 As DateTime = Date.Today
        Dim d2 As DateTime = Date.Today
        Dim kunnr As String = ""
        Select Case opsinterval
            Case "ALL"
                d1 = d1.AddYears(-50)
                d2 = d2.AddYears(50)
            ' "AC" spans the same 100 years as ALL but also restricts the search to the current
            ' customer through the seventh parameter.
            Case "AC"
                d1 = d1.AddYears(-50)
                d2 = d2.AddYears(50)
                kunnr = mys10cis.kunnr
            Case "Y3"
                d1 = d1.AddYears(-3)
            Case "Y1"
                d1 = d1.AddYears(-1)
            Case "M6"
                d1 = d1.AddMonths(-6)
            Case "D30"
                d1 = d1.AddDays(-30)
            Case "CM"
                d1 = New DateTime(d1.Year, d1.Month, 1)
                d2 = d1.AddMonths(1).AddDays(-1)
            Case "D7"
                d1 = d1.AddDays(-7)
            Case "CW"
                ' Same Monday-to-Sunday calculation as in build_absences.
                d1 = d1.AddDays(-((CInt(d1.DayOfWeek) + 6) Mod 7))
                d2 = d1.AddDays(6)
            Case "CD"

            Case "F"

                d2 = d2.AddYears(50)
        End Select
        CType(rfc_input.AddNew, simplestring).content = d1.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = d2.ToString("yyyyMMdd")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST2")
        ' The workplace is sent with a leading "=", which the other callers of this function do
        ' not add.
        CType(rfc_input.AddNew, simplestring).content = "=" & myworkplace
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = kunnr

        ic.RfcRequest("CIS.SERVICE_SELECT_OPERATIONS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        operationsdb.Clear()
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            Dim r1 As New rs02
            fill_rs02(r1, fields)
            If Not r1.suppress_in_list Then
                operationsdb.Add(r1)
            End If
        Next
        ' Sorts the filtered list, not operationsdb itself; read_operations rebuilds and sorts it
        ' again.
        sort_operations()
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the visible list from operationsdb with the status-category filter ("*" keeps all),
    ''' sorts it and recomputes the selected row.
    ''' </summary>
    Public Sub read_operations()
        operations.Clear()
        For Each r1 As rs02 In operationsdb
            If operations_status = "*" OrElse operations_status = r1.userstatcategory Then
                operations.Add(CType(r1, rs02))
            End If
        Next
        sort_operations()
        operations_set_selected()
    End Sub
    ''' <summary>
    ''' Reloads from the remote side and rebuilds the visible list; the accept and change actions
    ''' call it after they finish.
    ''' </summary>
    Public Sub refresh_operations()
        build_operationsdb()
        read_operations()
    End Sub
    Public Sub sort_operations()
        operations.Sort(operations_sort)
    End Sub

    ''' <summary>
    ''' Marks the row whose aplzl equals the stored selection, or -1 when none matches. The value is
    ''' the row index, "#", and the current tick count, so it changes on every call even for the
    ''' same row; if several rows match, the last one wins.
    ''' </summary>
    Public Sub operations_set_selected()
        selected_operation_number = -1
        If selected_operation_aplzl <> "" Then
            Dim row As Integer = 0
            Dim m As rs02
            For Each m In operations
                If m.aplzl = selected_operation_aplzl Then
                    selected_operation_number = row.ToString & "#" & Date.Now.Ticks.ToString
                End If
                row += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the status filter dropdown with six fixed categories and the number of loaded
    ''' operations in each; categories outside these six are not counted. Each item reads "text
    ''' (count) -&gt;key", and items are joined with "|".
    ''' </summary>
    Public Sub build_dropdown_operations_status()
        Dim counts As New Dictionary(Of String, Integer)
        Dim vals As New Dictionary(Of String, String)
        Dim new_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_NEW")
        Dim acc_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_ACC")
        Dim wrk_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_WRK")
        Dim rev_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_REV")
        Dim res_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_RES")
        Dim cls_estat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_CLS")
        counts.Add("new", 0)
        vals.Add("new", ic.MessageText("TEXT_APPSTAT_NEW"))
        counts.Add("acc", 0)
        vals.Add("acc", ic.MessageText("TEXT_APPSTAT_ACC"))
        counts.Add("wrk", 0)
        vals.Add("wrk", ic.MessageText("TEXT_APPSTAT_WRK"))
        counts.Add("rev", 0)
        vals.Add("rev", ic.MessageText("TEXT_APPSTAT_REV"))
        counts.Add("res", 0)
        vals.Add("res", ic.MessageText("TEXT_APPSTAT_RES"))
        counts.Add("cls", 0)
        vals.Add("cls", ic.MessageText("TEXT_APPSTAT_CLS"))
        Dim r As rs02
        For Each r In operationsdb
            Dim c As String = r.userstatcategory
            If c <> "" Then
                If counts.ContainsKey(c) Then
                    ' Increments the count for the operation's category; rows with an empty
                    ' category are skipped above.
                    Dim i As Integer = CType(counts(c) + 1, Integer)
                    counts(c) = i
                End If
            End If
        Next
        Dim sl As New List(Of String)
        Dim kv As KeyValuePair(Of String, String)
        For Each kv In vals
            sl.Add(kv.Value & "  (" & counts(kv.Key).ToString & ") ->" & kv.Key)
        Next
        dropdown_operations_status = String.Join("|", sl.ToArray)
    End Sub
    ''' <summary>
    ''' Selects the operation named by the AUFNR and VORNR dictionary values and replaces its long
    ''' text with HTML: each reply line HTML-encoded, ending in &lt;br&gt;, inside one div. Without
    ''' a match, myoperation keeps the previous operation and that one's text is read and replaced.
    ''' </summary>
    Public Sub RequestOperation()
        Dim aufnr As String = dictionary.GetItem("AUFNR")
        Dim vornr As String = dictionary.GetItem("VORNR")
        For Each r As rs02 In operations
            If r.aufnr = aufnr AndAlso r.vornr = vornr Then
                myoperation = r
                Exit For
            End If
        Next
        rfc_input.Clear()
        rfc_output.Clear()
        Dim s As simplestring
        s = CType(rfc_input.AddNew, simplestring)
        s.content = myoperation.aufnr
        s = CType(rfc_input.AddNew, simplestring)
        s.content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT")

        ic.RfcRequest("CIS.AUFK_LONGTEXT", "S", rfc_input, rfc_output, False, "")

        Dim sb As New System.Text.StringBuilder
        sb.Append("<div>")
        For Each s In rfc_output
            sb.Append(HttpUtility.HtmlEncode(s.content) & "<br>")
        Next
        sb.Append("</div>")
        myoperation.longtext = sb.ToString
        changelevel += 1
    End Sub


    ''' <summary>
    ''' Sets the operation's user status to the configured accepted status in the operation scheme
    ''' of its order type, using the configured status language. Only operations in the "new" or
    ''' "res" category may be accepted. On success the category is set locally and the list is
    ''' reloaded.
    ''' </summary>
    Public Sub accept_operation()
        set_myoperation_from_actionparameter()

        If myoperation.userstatcategory <> "new" AndAlso myoperation.userstatcategory <> "res" Then
            ic.ErrorMessage("ERROR_OPERATION_NOT_NEW")
        End If

        Dim new_estat As String = ""

        Dim t003o1 As New t003o
        t003o1.auart = myoperation.auart
        If Not t003o1.ic.DatabaseRead(True) Then
            ic.ErrorMessage("", "T003O: Operation scheme not found for order type " & myoperation.auart)
        End If
        If t003o1.vrg_stsma = "" Then
            ic.ErrorMessage("", "T003O: Operation scheme (VRG_STSMA) not found for order type " & myoperation.auart)
        End If
        Dim userstat As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_ACC")
        Dim spras As String = saplanguage(dictionary.GetItem("CONFIG_SERVICE_STATLANGUAGE"))

        Dim tj30t1 As New tj30t
        ' Single quotes in the three values are doubled for the quoted WHERE literals; unlike
        ' cancel_operation, the language comes from configuration.
        tj30t1.ic.RfcDatabaseSelect("WHERE STSMA = '" & Replace(t003o1.vrg_stsma, "'", "''") & "' AND SPRAS = '" & Replace(spras, "'", "''") & "' AND TXT04 = '" & Replace(userstat, "'", "''") & "'", False, "")

        If tj30t1.estat.Trim = "" Then
            ic.ErrorMessage("", "Internal error, user status " & userstat & "not found in schema " & t003o1.vrg_stsma & " sap language code:" & spras)
            Exit Sub
        End If

        new_estat = tj30t1.estat

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = myoperation.objnrv
        CType(rfc_input.AddNew, simplestring).content = new_estat

        ic.RfcRequest("CIS.SERVICE_SET_APPSTAT", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            ' The first ERR row is raised and ends the method, so the category stays unchanged and
            ' no reload happens.
            If fields(0).Trim() = "ERR" Then
                ic.ErrorMessage("", fields(1).Trim)
                Exit Sub
            End If
        Next

        ' Set locally before the reload, which replaces the list rows with fresh ones.
        myoperation.userstatcategory = "acc"

        rfc_input.Clear()
        rfc_output.Clear()

        ic.InfoMessage("OPERATION_ACCEPTED")

        refresh_operations()
    End Sub

    ''' <summary>
    ''' Prepares the confirmation screen: selects the operation from the action parameter, fills the
    ''' service-order copy with its confirmations, then starts the confirmation.
    ''' </summary>
    Public Sub confirm_operation()
        set_myoperation_from_actionparameter()
        confirmations_read()
        myoperation.confirmation_start()
    End Sub
    ''' <summary>
    ''' Copies myoperation into the shared service-order object, reads its details, and sorts the
    ''' confirmations with a positive amount into the PDF and screen lists by configured activity
    ''' types. The same object is also stored as myserviceorder.
    ''' </summary>
    Public Sub confirmations_read()
        'relevant betriebsmittel
        mys10cis.equipment_detail.equnr = myoperation.equnr
        mys10cis.equipment_detail.read_equipment_details()


        'copy operation in myserviceoperation
        Dim s0 As serviceorder = mys10cis.myserviceoperation
        s0.ic.Clear()
        s0.ic.Copy(myoperation)
        'read details for this operation (in myserviceoperation)
        mys10cis.myserviceoperation.read_details()

        mys10cis.myserviceorder = s0

        s0.pdf_confirmations.Clear()
        s0.confirmations2.Clear()

        ' LSTARLIST entries have the form "key=value", and only the uppercased value is used for
        ' matching. For example, "X=abc,Y=def" matches activity types abc and def in any case.
        ' Entries without exactly one "=" are skipped.
        Dim lstar1 As String = dictionary.GetItem("CONFIG_SERVICE_LSTARLIST")
        Dim dict1 As New Dictionary(Of String, String)
        Dim lstar3 As String = dictionary.GetItem("CONFIG_SERVICE_LSTARLISTETC")
        For Each a1 As String In lstar1.Split(","c)
            If a1.Split("="c).Length = 2 Then
                Dim a2 As String = a1.Split("="c)(0)
                Dim a3 As String = a1.Split("="c)(1).ToUpper
                dict1(a2) = a3
            Else
            End If
        Next
        Dim lstar2 As String = dictionary.GetItem("CONFIG_SERVICE_LSTARTRAVEL")

        Dim t9 As rs09
        For Each t9 In mys10cis.myserviceoperation.confirmations
            ' Rows with zero or negative amounts go to none of the lists.
            If t9.ismnw > 0 Then
                If dict1.ContainsValue(t9.learr.ToUpper) Then
                    mys10cis.myserviceoperation.pdf_confirmations.Add(t9)
                    mys10cis.myserviceoperation.confirmations2.Add(t9)
                End If
                ' LSTARLISTETC entries are compared, trimmed, against the uppercased activity
                ' type, so a lowercase entry never matches. A type listed both here and in
                ' LSTARLIST is added twice.
                For Each lstar3a As String In lstar3.Split(","c)
                    If lstar3a.Trim = t9.learr.ToUpper Then
                        mys10cis.myserviceoperation.pdf_confirmations.Add(t9)
                        mys10cis.myserviceoperation.confirmations2.Add(t9)
                    End If
                Next

                ' Travel activity rows appear on screen but not in the PDF list.
                If t9.learr.ToUpper = lstar2.ToUpper Then
                    mys10cis.myserviceoperation.confirmations2.Add(t9)
                End If
                If t9.learr = "1594" Then
                    'additionalservices
                    mys10cis.myserviceoperation.additionalservicesview.Add(t9)
                    mys10cis.myserviceoperation.pdf_additionalservices.Add(t9)
                End If
            End If
        Next
        ' Both lists are sorted by date, then start time.
        mys10cis.myserviceoperation.pdf_confirmations.Sort("isdd,isdz")
        mys10cis.myserviceoperation.confirmations2.Sort("isdd,isdz")
    End Sub

    ''' <summary>
    ''' Starts the completion dialog: resets the shared completion object, copies the operation's
    ''' keys, customers and attachment count into it, then mirrors it into the component the screen
    ''' binds to.
    ''' </summary>
    Public Sub complete_operation()
        set_myoperation_from_actionparameter()

        With mys10cis.mycomplete_operation
            .init()
            .aufnr = myoperation.aufnr
            .vornr = myoperation.vornr
            .ltxa1 = myoperation.ltxa1
            .kunnr = myoperation.kunnr
            .kunn2 = myoperation.kunn2
            .rapport_count = myoperation.attachments.Count
        End With

        mys10cis.component_complete_operation.ic.Clear()
        mys10cis.component_complete_operation.ic.Copy(mys10cis.mycomplete_operation)
    End Sub


    ''' <summary>
    ''' Saves the completion: reads the screen input back, restores the operation values, and
    ''' applies the actions given in the third ':' segment of the action parameter before saving.
    ''' The result is mirrored back to the component.
    ''' </summary>
    Public Sub do_complete_operation()
        set_myoperation_from_actionparameter()
        With mys10cis.mycomplete_operation
            .input(mys10cis.component_complete_operation)
            .aufnr = myoperation.aufnr
            .vornr = myoperation.vornr
            .ltxa1 = myoperation.ltxa1
            .kunnr = myoperation.kunnr
            .kunn2 = myoperation.kunn2
            .rapport_count = myoperation.attachments.Count
            ' The action parameter has the form "order:operation:list"; a value with fewer than
            ' three segments raises IndexOutOfRangeException.
            Dim listentry As String = ic.ActionParameter().Split(":")(2)
            .set_component_actions(listentry)
            .save(myoperation)
        End With
        mys10cis.component_complete_operation.ic.Clear()
        mys10cis.component_complete_operation.ic.Copy(mys10cis.mycomplete_operation)
    End Sub

    ''' <summary>
    ''' Starts a material order for the selected operation's customers and mirrors the reset object
    ''' into the screen component.
    ''' </summary>
    Public Sub materialorder()
        set_myoperation_from_actionparameter()

        With mys10cis.mymaterialorder
            .init()
            .kunnr = myoperation.kunnr
            .kunn2 = myoperation.kunn2
            .name1 = myoperation.name1
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub

    ''' <summary>
    ''' Material-order actions share one pattern: read input from the component, act on the shared
    ''' object, copy the object back so the screen shows the result.
    ''' </summary>
    Public Sub check_materialorder()
        set_myoperation_from_actionparameter()

        With mys10cis.mymaterialorder
            .input(mys10cis.component_materialorder)
            .check()
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub
    ''' <summary>
    ''' Saves the material order after reading the screen input.
    ''' </summary>
    Public Sub save_materialorder()
        set_myoperation_from_actionparameter()

        With mys10cis.mymaterialorder
            .input(mys10cis.component_materialorder)
            .save()
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub

    ''' <summary>
    ''' Searches materials into the shared material selection.
    ''' </summary>
    Public Sub search_materialorder()
        set_myoperation_from_actionparameter()

        With mys10cis.mymaterialorder
            .input(mys10cis.component_materialorder)
            .search(mys10cis.materialselection)
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub
    ''' <summary>
    ''' Clears the material search results while keeping the entered order data.
    ''' </summary>
    Public Sub search_materialorder_restart()
        set_myoperation_from_actionparameter()

        With mys10cis.mymaterialorder
            .input(mys10cis.component_materialorder)

            mys10cis.materialselection.Clear()
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub
    ''' <summary>
    ''' Puts the material named in the third action segment into the first of six empty slots, with
    ''' quantity "1" and its description. When all six are filled, nothing is changed apart from
    ''' changelevel.
    ''' </summary>
    Public Sub select_material()
        set_myoperation_from_actionparameter()

        Dim i1 As String = ic.ActionParameter.Split(":")(2)

        With mys10cis.mymaterialorder
            .input(mys10cis.component_materialorder)
            Dim arktx As String = ""
            ' The description comes from the last matching entry in the search results, or stays
            ' empty when there is none.
            Dim m As matmini
            For Each m In mys10cis.materialselection
                If m.materialnumber = i1 Then
                    arktx = m.maktg
                End If
            Next
            If .matnr1.Trim = "" Then
                .matnr1 = i1
                .menge1 = "1"
                .arktx1 = arktx
            Else
                If .matnr2.Trim = "" Then
                    .matnr2 = i1
                    .menge2 = "1"
                    .arktx2 = arktx
                Else
                    If .matnr3.Trim = "" Then
                        .matnr3 = i1
                        .menge3 = "1"
                        .arktx3 = arktx
                    Else
                        If .matnr4.Trim = "" Then
                            .matnr4 = i1
                            .menge4 = "1"
                            .arktx4 = arktx
                        Else
                            If .matnr5.Trim = "" Then
                                .matnr5 = i1
                                .menge5 = "1"
                                .arktx5 = arktx
                            Else
                                If .matnr6.Trim = "" Then
                                    .matnr6 = i1
                                    .menge6 = "1"
                                    .arktx6 = arktx
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            .changelevel += 1
        End With
        mys10cis.component_materialorder.ic.Clear()
        mys10cis.component_materialorder.ic.Copy(mys10cis.mymaterialorder)
    End Sub

    ''' <summary>
    ''' Loads the equipment available to the operation's customer kunn2, choosing between two remote
    ''' functions with MyEquipments(). The rows go into the shared equipment list sorted by
    ''' description. The check_no_order_confirmations call runs before the load.
    ''' </summary>
    Public Sub prepare_equipment_change()
        set_myoperation_from_actionparameter()
        myoperation.check_no_order_confirmations()

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = myoperation.kunn2
        If MyEquipments() Then
            ic.RfcRequest("CISADDON.MYEQUIPMENTS", "S", rfc_input, rfc_output, False, "")
        Else
            ic.RfcRequest("CIS.EQUIPMENTS", "S", rfc_input, rfc_output, False, "")
        End If

        mys10cis.equipments.Clear()
        For Each line In rfc_output
            Dim fields() As String = line.content.Split(vbTab)
            Dim e2 As equipment = CType(mys10cis.equipments.AddNew, equipment)
            e2.equnr = fields(0).Trim
            e2.eqktx = fields(1).Trim
            e2.matnr = fields(2).Trim
            ' Leading zeros are removed from serial numbers, so "000123" becomes "123".
            e2.sernr = fields(3).Trim.TrimStart("0")
            e2.datab = parseDate(fields(4).Trim)
        Next
        mys10cis.equipments.Sort("eqktx")
    End Sub

    ''' <summary>
    ''' Searches customers for the customer selection dialog of the operation named in the action
    ''' parameter, whose five ':' segments are order, operation, customer number, name and postal
    ''' code. The search text is sent in upper case. Results appear once per customer and are sorted
    ''' by name.
    ''' </summary>
    Public Sub search_customers()
        Dim s() As String = ic.ActionParameter.Split(":")
        Dim aufnr As String = s(0)
        Dim vornr As String = s(1)
        Dim kunnr As String = s(2)
        Dim name As String = s(3)
        Dim pcode As String = s(4)

        Dim oper4 As rs02
        For Each oper4 In operations
            If oper4.aufnr = aufnr AndAlso oper4.vornr = vornr Then
                myoperation = oper4
                Exit For
            End If
        Next

        rfc_input.Clear()
        rfc_output.Clear()
        Dim sc As simplestring
        sc = CType(rfc_input.AddNew, simplestring)
        ' Sales area values come from the user configuration when set, otherwise from the
        ' dictionary.
        If myuser.mycisconfig.customervkorglist <> "" Then
            sc.content = myuser.mycisconfig.customervkorglist
        Else
            sc.content = dictionary.GetItem("VKORG")
        End If
        sc = CType(rfc_input.AddNew, simplestring)
        If myuser.mycisconfig.customervtweglist <> "" Then
            sc.content = myuser.mycisconfig.customervtweglist
        Else
            sc.content = dictionary.GetItem("VTWEG")
        End If
        sc = CType(rfc_input.AddNew, simplestring)
        If myuser.mycisconfig.customerspartlist <> "" Then
            sc.content = myuser.mycisconfig.customerspartlist
        Else
            sc.content = dictionary.GetItem("SPART")
        End If
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = kunnr.ToUpper
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = pcode.ToUpper
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = name.ToUpper
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = "" 'country
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = "" 'region
        sc = CType(rfc_input.AddNew, simplestring)
        sc.content = "" 'city
        sc = CType(rfc_input.AddNew, simplestring)
        ' At most 400 hits are requested.
        sc.content = "400" 'maxhits

        ic.RfcRequest("CIS.SEARCH_CUSTOMERS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim msg As rfcmsg
        ' Remote messages are shown as information instead of errors.
        For Each msg In rfcmessages
            ic.InfoMessage("", msg.msg)
        Next

        mys10cis.customerselection2.Clear()
        For Each line As simplestring In rfc_output
            Dim c As sdcustview = CType(mys10cis.customerselection2.AddNew, sdcustview)
            Dim fields() As String = line.content.Split(vbTab)
            c.kunnr = fields(0).Trim
            c.name = fields(1).Trim
            c.pcode = fields(2).Trim
            c.city = fields(3).Trim
            c.country = fields(4).Trim
            c.street = fields(5).Trim
            c.street_no = fields(6).Trim
            c.vkorg = fields(7).Trim
            c.vtweg = fields(8).Trim
            c.spart = fields(9).Trim
            c.sort1 = fields(10).Trim
            c.sort2 = fields(11).Trim
        Next
        mys10cis.customerselection.Clear()

        ' After sorting by customer number, one row per customer is kept; rows for other sales
        ' areas of the same customer are dropped.
        mys10cis.customerselection2.Sort("kunnr")
        Dim lastkunnr As String = ""
        For Each c1 As sdcustview In mys10cis.customerselection2
            If c1.kunnr <> lastkunnr Then
                lastkunnr = c1.kunnr
                mys10cis.customerselection.Add(c1)
            End If
        Next
        mys10cis.customerselection2.Clear()

        'customerselection
        mys10cis.customerselection.Sort("name")
    End Sub

    ''' <summary>
    ''' Changes the operation's customer to the one in the third action segment. An operation still
    ''' in "res" or "new" is then accepted, and accept_operation selects the operation and reloads
    ''' the list itself, so the list is reloaded twice in that case.
    ''' </summary>
    Public Sub change_kunnr()
        Dim s() As String = ic.ActionParameter.Split(":")
        Dim aufnr As String = s(0)
        Dim vornr As String = s(1)
        Dim kunnr As String = s(2)


        Dim rs02_1 As rs02
        For Each rs02_1 In operations
            If rs02_1.aufnr = aufnr AndAlso rs02_1.vornr = vornr Then
                myoperation = rs02_1
                Exit For
            End If
        Next

        myoperation.change_kunnr(kunnr)
        If myoperation.userstatcategory = "res" OrElse myoperation.userstatcategory = "new" Then
            accept_operation()
        End If

        refresh_operations()
    End Sub

    ''' <summary>
    ''' Changes the operation's equipment to the third action segment and reloads the list. Without
    ''' a matching row, the change goes to whatever myoperation held before.
    ''' </summary>
    Public Sub change_equnr()
        Dim s() As String = ic.ActionParameter.Split(":")
        Dim aufnr As String = s(0)
        Dim vornr As String = s(1)
        Dim equnr As String = s(2)


        Dim rs02_1 As rs02
        For Each rs02_1 In operations
            If rs02_1.aufnr = aufnr AndAlso rs02_1.vornr = vornr Then
                myoperation = rs02_1
                Exit For
            End If
        Next

        myoperation.change_equnr(equnr)
        refresh_operations()
    End Sub
    ''' <summary>
    ''' Same as change_equnr for the serial number.
    ''' </summary>
    Public Sub change_sernr()
        Dim s() As String = ic.ActionParameter.Split(":")
        Dim aufnr As String = s(0)
        Dim vornr As String = s(1)
        Dim sernr As String = s(2)


        Dim rs02_1 As rs02
        For Each rs02_1 In operations
            If rs02_1.aufnr = aufnr AndAlso rs02_1.vornr = vornr Then
                myoperation = rs02_1
                Exit For
            End If
        Next

        myoperation.change_sernr(sernr)
        refresh_operations()
    End Sub
    ''' <summary>
    ''' Selects the operation from the first two action segments. When its customer kunn2 is set and
    ''' differs from the current one, the current customer is switched and its data re-read at once.
    ''' Without a match, myoperation and the customer stay as they were.
    ''' </summary>
    Private Sub set_myoperation_from_actionparameter()
        Dim s() As String = ic.ActionParameter.Split(":")
        Dim aufnr As String = s(0)
        Dim vornr As String = s(1)
        Dim rs02_1 As rs02
        For Each rs02_1 In operations
            If rs02_1.aufnr = aufnr AndAlso rs02_1.vornr = vornr Then
                myoperation = rs02_1

                If myoperation.kunn2 <> mys10cis.kunnr AndAlso myoperation.kunn2 <> "" Then
                    mys10cis.kunnr = myoperation.kunn2
                    mys10cis.sapkna1.read_sapdata_immediate(myoperation.kunn2)
                End If


                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Loads the persons for the configured plant and usage into t01, dropping suppressed ones, and
    ''' records each kept person's arbpl-to-arbid mapping in the shared arbpldic. Eighteen fields
    ''' are read by position.
    ''' </summary>
    Public Sub build_t01()
        load_configstatusini()

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_WERKS")
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_SERVICE_VERWE")


        ic.RfcRequest("CIS.SERVICE_SELECT_PERSONS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        t01.Clear()
        Dim line As simplestring
        Dim fields() As String
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            Dim r1 As New rs01
            r1.arbid = fields(0).Trim
            r1.arbpl = fields(1).Trim
            r1.ktext = fields(2).Trim
            r1.pernr = fields(3).Trim
            r1.vorna = fields(4).Trim
            r1.nachn = fields(5).Trim
            r1.pstlz = fields(6).Trim
            r1.ort01 = fields(7).Trim
            r1.stras = fields(8).Trim
            r1.land1 = fields(9).Trim
            r1.telnr = fields(10).Trim
            r1.num01 = fields(11).Trim
            r1.num02 = fields(12).Trim
            r1.kunnr = fields(13).Trim
            r1.skill = fields(14).Trim
            r1.color = fields(15).Trim
            r1.email = fields(16).Trim
            r1.hocid = fields(17).Trim
            If Not r1.suppress Then
                t01.Add(r1)
                arbpldic(r1.arbpl) = r1.arbid
            End If
        Next
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub

    ''' <summary>
    ''' Builds one rs05 per entry of workgroupdic. The key becomes the head, translated to an id
    ''' through arbpldic when possible, and the value becomes sorted code and id lists. For example,
    ''' key "P1" with value "G2,G1" gives arbpllist "G1,G2" and an arbidlist with each code replaced
    ''' by its id where known. Nothing is built while t01 is empty, because the mapping needs
    ''' build_t01 first.
    ''' </summary>
    Public Sub build_t05()
        t05.Clear()
        If t01.Count = 0 Then
            Exit Sub
        End If

        For Each kv As KeyValuePair(Of String, String) In workgroupdic
            Dim t05l As rs05 = CType(t05.AddNew, rs05)
            t05l.arbplhead = kv.Key
            If arbpldic.ContainsKey(t05l.arbplhead) Then
                t05l.arbidhead = arbpldic(t05l.arbplhead)
            Else
                t05l.arbidhead = t05l.arbplhead
            End If

            ' The value is uppercased and sorted before mapping, so both lists follow the same
            ' order.
            Dim sl As List(Of String) = kv.Value.ToUpper.Split(","c).ToList
            Dim sl2b As New List(Of String)
            sl.Sort()
            For Each s As String In sl
                If arbpldic.ContainsKey(s) Then
                    sl2b.Add(arbpldic(s))
                Else
                    sl2b.Add(s)
                End If
            Next
            t05l.arbpllist = String.Join(",", sl)
            t05l.arbidlist = String.Join(",", sl2b)
        Next


        t05.Sort("arbplhead")
    End Sub
    ''' <summary>
    ''' Loads the status definitions for the order type stored by the last operation read into t07,
    ''' sorted by scheme, status number and status code.
    ''' </summary>
    Public Sub build_t07()
        t07.Clear()

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = t07auart


        ic.RfcRequest("CIS.SERVICE_SELECT_STATUS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        'load data from interface table to t07
        Dim line As simplestring
        Dim fields() As String
        Dim r7 As rs07
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            r7 = CType(t07.AddNew, rs07)
            r7.stsma = fields(0).Trim
            r7.stonr = fields(1).Trim
            r7.estat = fields(2).Trim
            r7.txt04 = fields(3).Trim
            r7.txt30 = fields(4).Trim
        Next
        t07.Sort("stsma,stonr,estat")
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub

    ''' <summary>
    ''' Loads the status definitions for the event order type in userpara into t10, using the same
    ''' function and layout as build_t07.
    ''' </summary>
    Public Sub build_t10()
        t10.Clear()

        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = userpara.auartevent


        ic.RfcRequest("CIS.SERVICE_SELECT_STATUS", "S", rfc_input, rfc_output, True, "")
        ic.RfcExecuteDeferredCalls(rfcmessages)
        'load data from interface table to t10
        Dim line As simplestring
        Dim fields() As String
        Dim r7 As rs07
        For Each line In rfc_output
            fields = line.content.Split(vbTab)
            r7 = CType(t10.AddNew, rs07)
            r7.stsma = fields(0).Trim
            r7.stonr = fields(1).Trim
            r7.estat = fields(2).Trim
            r7.txt04 = fields(3).Trim
            r7.txt30 = fields(4).Trim
        Next
        t10.Sort("stsma,stonr,estat")
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub
    ''' <summary>
    ''' q and u remember the year bounds of the last holiday load; they start at the default Date
    ''' value.
    ''' </summary>
    Private q As Date
    Private u As Date

    ''' <summary>
    ''' Loads the public holidays of every holiday calendar used by a person in t01 into t12,
    ''' covering whole calendar years from the window start to the window end. The load is skipped
    ''' when the year bounds are unchanged, even if t01 has changed since then. A window from
    ''' mid-year to the following spring loads January 1 of the first year through December 31 of
    ''' the second.
    ''' </summary>
    Public Sub build_t12()
        Dim ff As New Date(para.operations_from.Year, 1, 1)
        Dim uu As New Date(para.operations_to.Year, 12, 31)
        If ff = q AndAlso uu = u Then
            Exit Sub
        End If
        q = ff
        u = uu

        ' Calendar ids are collected without repeats, so each calendar is requested once.
        Dim hocids As New List(Of String)
        Dim r1 As rs01
        For Each r1 In t01
            If r1.hocid <> "" AndAlso Not hocids.Contains(r1.hocid) Then
                hocids.Add(r1.hocid)
            End If
        Next
        t12.Clear()
        For Each h As String In hocids
            rfc_input.Clear()
            rfc_output.Clear()
            CType(rfc_input.AddNew, simplestring).content = q.ToString("yyyyMMdd")
            CType(rfc_input.AddNew, simplestring).content = u.ToString("yyyyMMdd")
            CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_HCI")
            CType(rfc_input.AddNew, simplestring).content = h
            ic.RfcRequest("CIS.GET_HOLIDAYS", "S", rfc_input, rfc_output, False, "")

            Dim line As simplestring
            Dim fields() As String
            Dim newRISC As rs12
            For Each line In rfc_output
                fields = line.content.Split(vbTab)
                newRISC = CType(t12.AddNew, rs12)
                newRISC.hocid = h
                newRISC.hdate = parseDate(fields(0))
                newRISC.htext = fields(1).Trim
            Next
        Next
        ' Sorted by calendar and date across all calendars loaded.
        t12.Sort("hocid,hdate")
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub


    ''' <summary>
    ''' Parses the status configuration file into the shared dictionaries. The Static flag belongs
    ''' to the instance, so each new instance reads the file once more, but the first-wins inserts
    ''' keep existing entries. The flag is set before the file is read, so a missing file raises
    ''' from ReadAllLines and a later call on the same instance does not retry.
    ''' </summary>
    Public Sub load_configstatusini()
        Static loadedone As Boolean = False
        If loadedone Then
            Exit Sub
        End If
        loadedone = True

        Dim fname As String

        fname = ic.Session.RootPath & "\config\serviceorders\serviceorders.config.ini"

        ' Loop over each line in file

        Dim lines() As String = System.IO.File.ReadAllLines(fname)

        Dim aline As String
        Dim parts() As String
        Dim part As String
        For Each aline In lines
            ' Only leading spaces are removed; tabs stay and become part of the first token.
            aline = aline.TrimStart(" ")
            Try

                ' Lines starting with "//" and empty lines are ignored.
                If Not aline.StartsWith("//") And aline <> "" Then
                    Dim statusname As String = ""
                    ' Tokens are separated by single spaces, so no name or value can contain a
                    ' space. The first token is the status name, lowercased with quotes removed;
                    ' the rest are name=value attributes.
                    parts = aline.Split(" ")
                    For Each part In parts
                        part = part.Trim.ToLower
                        ' A token starting with "//" ends the line, which allows trailing
                        ' comments.
                        If part.StartsWith("//") Then
                            Exit For
                        End If
                        If statusname = "" Then
                            statusname = part.Replace("""", "").Replace("'", "")
                        Else
                            Dim ix1 As Integer = part.IndexOf("=")
                            ' The '=' must have text on both sides; "color1=" or "=x" is ignored.
                            ' For example, "done color1=#ff0000 readonly=yes" gives status "done"
                            ' a red color1 and a readonly entry.
                            If ix1 > 0 AndAlso ix1 < part.Length - 1 Then
                                Dim attname As String = part.Substring(0, ix1).Trim(""""c).Trim("'"c).Trim
                                Dim attvalue As String = part.Substring(ix1 + 1).Trim(""""c).Trim("'"c).Trim
                                Select Case attname
                                    Case "color1"
                                        If Not color1dic.ContainsKey(statusname) Then
                                            color1dic.Add(statusname, System.Drawing.ColorTranslator.FromHtml(attvalue))
                                        End If
                                    Case "color2"
                                        If Not color2dic.ContainsKey(statusname) Then
                                            color2dic.Add(statusname, System.Drawing.ColorTranslator.FromHtml(attvalue))
                                        End If
                                    Case "hatchcolor"
                                        If Not hatchcolordic.ContainsKey(statusname) Then
                                            hatchcolordic.Add(statusname, System.Drawing.ColorTranslator.FromHtml(attvalue))
                                        End If
                                    Case "readonly"
                                        If attvalue = "yes" Then
                                            If Not readonlydic.ContainsKey(statusname) Then
                                                readonlydic.Add(statusname, True)
                                            End If
                                        End If
                                    Case "suppress"
                                        If attvalue = "yes" Then
                                            If Not suppressdic.ContainsKey(statusname) Then
                                                suppressdic.Add(statusname, True)
                                            End If
                                        End If
                                    Case "eventtype"
                                        If Not eventtypedic.ContainsKey(statusname) Then
                                            eventtypedic.Add(statusname, attvalue.ToUpper)
                                        End If
                                    Case "group"
                                        Dim stgroup As String
                                        ' Group lines carry the group name after '=' in the status
                                        ' token. "grp=lead1 group=a,b" maps A and B to "LEAD1",
                                        ' and a later "grp=lead2 group=a" turns A into
                                        ' "LEAD1,LEAD2"; a repeated group name is not added twice.
                                        Dim st1 As Integer = statusname.IndexOf("=")
                                        If st1 > -1 Then
                                            stgroup = statusname.Substring(st1 + 1).ToUpper
                                            For Each s1 As String In attvalue.ToUpper.Split(","c)
                                                If Not workgroupdic.ContainsKey(s1) Then
                                                    workgroupdic.Add(s1, stgroup)
                                                ElseIf Array.IndexOf(workgroupdic(s1).Split(","c), stgroup) = -1 Then
                                                    Dim s2 As String = workgroupdic(s1) & "," & stgroup
                                                    workgroupdic.Remove(s1)
                                                    workgroupdic.Add(s1, s2)
                                                End If
                                            Next
                                        End If
                                End Select
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Any error on one line, such as a colour FromHtml cannot parse, is logged with
                ' the line, and parsing goes on with the next line.
                ic.LogEvent("Error in configuration file " & fname)
                ic.LogEvent(" Msg:" & ex.Message)
                ic.LogEvent(" Line: " & aline)
                'continue with next line
            End Try
        Next
    End Sub

End Class
