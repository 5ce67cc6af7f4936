' Fills a service order's derived display data from remote function calls: long texts, the
' matching operations, confirmations, materials and attachments. Every builder shares
' mys10cis.rfc_input and rfc_output. Each one clears them, adds input parameters by position, and
' reads tab-separated output rows by column index, so parameter order and column layout must match
' the remote function. build_arbpl resolves a work-center id through a locked dictionary shared by
' all instances. build_times_out picks the first date pair whose start date is valid.
Imports NormeLor
Imports s10cisaddon.veltemex_addon
Imports System.Web
Imports Newtonsoft.Json
Imports HiQPdf
Imports System.Web.UI.WebControls
Imports guinet

Public Class serviceorder
 Inherits S10_serviceorder

    ''' <summary>
    ''' Maps arbid to a two-element array {arbpl, text}. It is shared across all instances, so every
    ''' access goes through SyncLock in build_arbpl.
    ''' </summary>
    Public Shared arbiddic As New Dictionary(Of String, String())

    ''' <summary>
    ''' The header long text is requested with the order number and a configured text id. Each
    ''' output line is HTML-encoded and followed by &lt;br&gt;, all inside one div, so an empty
    ''' result still gives '&lt;div&gt;&lt;/div&gt;'.
    ''' </summary>
    Sub read_details()

        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
        Dim inp As simplestring
        inp = mys10cis.rfc_input.AddNew
        inp.content = aufnr
        inp = mys10cis.rfc_input.AddNew
        inp.content = dictionary.GetItem("CONFIG_SERVICE_STATLONGTEXT") 'sdi standardtext
        ic.RfcRequest("CIS.AUFK_LONGTEXT", "S", mys10cis.rfc_input, mys10cis.rfc_output)
        Dim result As New Text.StringBuilder
        result.Append("<div>")
        Dim eq As equipment
        For Each sline As simplestring In mys10cis.rfc_output
            result.Append(System.Web.HttpUtility.HtmlEncode(sline.content) + "<br>")
        Next
        result.Append("</div>")
        longtext = result.ToString

        ' The operation long text is keyed by aufpl and aplzl instead of the order number, and the
        ' same encoding is applied.
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
        inp = mys10cis.rfc_input.AddNew
        inp.content = aufpl
        inp = mys10cis.rfc_input.AddNew
        inp.content = aplzl
        ic.RfcRequest("CIS.AUFK_OPERATION_LONGTEXT", "S", mys10cis.rfc_input, mys10cis.rfc_output)
        result = New Text.StringBuilder
        result.Append("<div>")
        For Each sline As simplestring In mys10cis.rfc_output
            result.Append(System.Web.HttpUtility.HtmlEncode(sline.content) + "<br>")
        Next
        result.Append("</div>")
        longtextoperation = result.ToString

        ' myserviceoperations is emptied and then refilled only with entries from
        ' equipment_detail.serviceoperations, read after equnr is set, whose aufnr equals this
        ' order's.
        mys10cis.myserviceoperations.Clear()
        eq = mys10cis.equipment_detail
        eq.equnr = equnr
        For Each s As serviceorder In eq.serviceoperations
            If s.aufnr = aufnr Then
                mys10cis.myserviceoperations.Add(s)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Picks one start/end pair in priority order: isdd/iedd, then ntanf/ntend, then fsavd/ssedd.
    ''' Only the start date is validated; the end date is copied as it is. Each time is cut to HH:MM
    ''' from its first four characters, so isdz '143000' becomes '14:30', and a value shorter than
    ''' four characters gives an empty time.
    ''' </summary>
    Public Sub build_times_out()

        If isValidDate(isdd) Then

            date1out = isdd
            time1out = ""
            If isdz.Length >= 4 Then
                time1out = isdz.Substring(0, 2) + ":" + isdz.Substring(2, 2)
            End If

            date2out = iedd
            time2out = ""
            If iedz.Length >= 4 Then
                time2out = iedz.Substring(0, 2) + ":" + iedz.Substring(2, 2)
            End If

        Else

            If isValidDate(ntanf) Then

                date1out = ntanf
                time1out = ""
                If ntanz.Length >= 4 Then
                    time1out = ntanz.Substring(0, 2) + ":" + ntanz.Substring(2, 2)
                End If

                date2out = ntend
                time2out = ""
                If ntenz.Length >= 4 Then
                    time2out = ntenz.Substring(0, 2) + ":" + ntenz.Substring(2, 2)
                End If

            Else

                date1out = fsavd
                time1out = ""
                If fsavz.Length >= 4 Then
                    time1out = fsavz.Substring(0, 2) + ":" + fsavz.Substring(2, 2)
                End If

                date2out = ssedd
                time2out = ""
                If ssedz.Length >= 4 Then
                    time2out = ssedz.Substring(0, 2) + ":" + ssedz.Substring(2, 2)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Starts by showing arbid itself with empty text. On a cache miss it scans myservice.t01 for
    ''' the first row with this arbid. Found or not, the result is cached, so a miss is stored as
    ''' {arbid, ''} and is not rescanned. Exit Sub inside SyncLock still releases the lock.
    ''' </summary>
    Public Sub build_arbpl()
        Dim l() As String
        arbpl = arbid
        arbpltext = ""
        SyncLock arbiddic
        If arbiddic.ContainsKey(arbid) Then
            l = arbiddic(arbid)
            arbpl = l(0)
            arbpltext = l(1)
        Else
            For Each r As rs01 In mys10cis.myservice.t01
                If r.arbid = arbid Then
                    arbpl = r.arbpl
                    arbpltext = r.ktext
                    l = {arbpl, arbpltext}
                    arbiddic.Add(arbid, l)
                    Exit Sub
                End If
            Next
            l = {arbpl, arbpltext}
            arbiddic.Add(arbid, l)
        End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sends five parameters in a fixed order: a date window from 19000101 to 29991231, an empty
    ''' field, the configured KOKRS default, and rueck. Each tab-split output row is mapped by
    ''' myservice.fill_rs09, then the list is sorted by isdd and then isdz.
    ''' </summary>
    Public Sub build_confirmations()
        Dim isdatefrom As Date = Date.Today
        Dim isdateto As Date = Date.Today
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

        Dim inp As simplestring
        inp = mys10cis.rfc_input.AddNew
        inp.content = "19000101"
        inp = mys10cis.rfc_input.AddNew
        inp.content = "29991231"
        inp = mys10cis.rfc_input.AddNew
        inp.content = ""
        inp = mys10cis.rfc_input.AddNew
        inp.content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        inp = mys10cis.rfc_input.AddNew
        inp.content = rueck

        ic.RfcRequest("CIS.SERVICEORDER_CONFIRMATIONS", "S", mys10cis.rfc_input, mys10cis.rfc_output, True)
        ' Output is parsed only after RfcExecuteDeferredCalls, and the call's messages are
        ' collected in mys10cis.rfcmessages.
        ic.RfcExecuteDeferredCalls(mys10cis.rfcmessages)

        confirmations.Clear()
        Dim x As simplestring
        For Each x In mys10cis.rfc_output
            Dim l = x.content.Split(vbTab)
            Dim e As rs09 = confirmations.AddNew
            mys10cis.myservice.fill_rs09(e, l)
        Next

        confirmations.Sort("isdd,isdz")

        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

    End Sub

    ''' <summary>
    ''' Requests the materials for this order and operation vornr. When CONFIG_SERVICE_BWARTPDF is
    ''' blank every row is kept. Otherwise a row is kept only if its nonblank bwart equals one of
    ''' the trimmed comma-separated values, so '261, 262' keeps '262' and drops '101' and blank.
    ''' </summary>
    Public Sub build_materials()
        Dim isdatefrom As Date = Date.Today
        Dim isdateto As Date = Date.Today
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
        Dim inp As simplestring
        inp = mys10cis.rfc_input.AddNew
        inp.content = aufnr
        inp = mys10cis.rfc_input.AddNew
        inp.content = vornr

        ic.RfcRequest("CIS.SERVICEORDER_MATERIALS", "S", mys10cis.rfc_input, mys10cis.rfc_output, True)
        ic.RfcExecuteDeferredCalls(mys10cis.rfcmessages)

        materials.Clear()
        pdf_materials.Clear()
        Dim pdfbwart As String = dictionary.GetItem("CONFIG_SERVICE_BWARTPDF")
        Dim ix As Integer
        For Each x As simplestring In mys10cis.rfc_output
            Dim e As New rs10
            ' Each row must have at least eight tab-separated fields, read in order as matnr,
            ' maktx, menge, meins, bemot, lgort, vornr and bwart.
            Dim l() As String = x.content.Split(vbTab)
            ix = 0
            e.matnr = l(ix).Trim() : ix = ix + 1
            e.maktx = l(ix).Trim() : ix = ix + 1
            e.menge = decparse(l(ix).Trim()) : ix = ix + 1
            e.meins = l(ix).Trim() : ix = ix + 1
            e.bemot = l(ix).Trim() : ix = ix + 1
            e.lgort = l(ix).Trim() : ix = ix + 1
            ' Leading zeros are dropped, so '0010' becomes '10'.
            e.vornr = l(ix).Trim().TrimStart("0"c) : ix = ix + 1
            e.bwart = l(ix).Trim() : ix = ix + 1
            If pdfbwart.Trim() = "" Then
                materials.Add(e)
            Else
                Dim lbwart() As String = pdfbwart.Split(","c)
                For Each sbwart In lbwart
                    If e.bwart.Trim() <> "" Then
                        If e.bwart = sbwart.Trim Then
                            materials.Add(e)
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        materials.Sort("matnr")

        ' pdf_materials receives the same rs10 objects after sorting, so both lists hold identical
        ' items in matnr order.
        For Each m As rs10 In materials
            pdf_materials.Add(m)
        Next

        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

    End Sub

    ''' <summary>
    ''' Uses the same remote function and column layout as build_materials, but with an empty second
    ''' parameter and no bwart filter. Every row is also stamped with kunum and aufnr.
    ''' </summary>
    Public Sub build_ordermaterials()
        Dim isdatefrom As Date = Date.Today
        Dim isdateto As Date = Date.Today
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
        Dim inp As simplestring
        inp = mys10cis.rfc_input.AddNew
        inp.content = aufnr
        inp = mys10cis.rfc_input.AddNew
        inp.content = ""

        ic.RfcRequest("CIS.SERVICEORDER_MATERIALS", "S", mys10cis.rfc_input, mys10cis.rfc_output, True)
        ic.RfcExecuteDeferredCalls(mys10cis.rfcmessages)

        ordermaterials.Clear()
        Dim x As simplestring
        For Each x In mys10cis.rfc_output
            Dim e As rs10
            Dim l() As String = x.content.Split(vbTab)
            e = ordermaterials.AddNew
            e.kunnr = kunum
            e.aufnr = aufnr
            Dim ix As Integer = 0
            e.matnr = l(ix).Trim() : ix = ix + 1
            e.maktx = l(ix).Trim() : ix = ix + 1
            e.menge = decparse(l(ix).Trim()) : ix = ix + 1
            e.meins = l(ix).Trim() : ix = ix + 1
            e.bemot = l(ix).Trim() : ix = ix + 1
            e.lgort = l(ix).Trim() : ix = ix + 1
            e.vornr = l(ix).Trim().TrimStart("0"c) : ix = ix + 1
            e.bwart = l(ix).Trim() : ix = ix + 1
        Next

        ordermaterials.Sort("matnr")

        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

    End Sub

    ''' <summary>
    ''' Each output row maps nine tab-separated columns onto the attachment fields by position. This
    ''' request is made without the deferred flag and without RfcExecuteDeferredCalls.
    ''' </summary>
    Public Sub build_attachments()
        attachments.Clear()
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
        Dim inp As simplestring
        inp = mys10cis.rfc_input.AddNew
        inp.content = aufnr
        ic.RfcRequest("CIS.SERVICEORDER_ATTACHMENTS", "S", mys10cis.rfc_input, mys10cis.rfc_output)
        For Each x As simplestring In mys10cis.rfc_output
            Dim l() As String = x.content.Split(vbTab)
            Dim e As attachment = attachments.AddNew
            e.dockey = l(0).Trim : e.doctype = l(1).Trim : e.docname = l(2).Trim : e.doctitle = l(3).Trim
            ' Leading zeros are stripped, so '000128' becomes '128' and an all-zero size becomes
            ' empty.
            e.docsize = l(4).Trim.TrimStart("0"c) 'KB
            e.docauthor = l(5).Trim
            e.doccreated = parseDate(l(6).Trim) 'timestamp
            e.objkey = l(7).Trim : e.objtype = l(8).Trim
        Next
        ' Sorted by doctitle first, then by doccreated with the '-' marker.
        attachments.Sort("doctitle,doccreated-")
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()
    End Sub

End Class
