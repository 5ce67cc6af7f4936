''' <summary>
''' One service operation (order operation) of the dispatch list, filled by
''' remoteservice.fill_rs02. statlist holds the status short texts of the operation; the user
''' status category (new, acc, wrk, rev, res, cls, sto) follows from the configured status texts.
''' </summary>
Public Class rs02
    Inherits S10_rs02

    ''' <summary>
    ''' Category of the first configured status text found in statlist, checked from the final
    ''' states back to "new"; "" when none matches. A config entry may list several texts
    ''' separated by ",".
    ''' </summary>
    Public Sub build_userstatcategory()
        userstatcategory = ""
        For Each category As String In New String() {"sto", "cls", "rev", "wrk", "acc", "res", "new"}
            If has_status(category) Then
                userstatcategory = category
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Function configured_status(ByVal category As String) As String()
        Return dictionary.GetItem("CONFIG_SERVICE_APPSTAT_" & category.ToUpper).Split(","c)
    End Function

    Private Function has_status(ByVal category As String) As Boolean
        Dim tokens As New List(Of String)(statlist.Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries))
        For Each s As String In configured_status(category)
            If s.Trim <> "" AndAlso tokens.Contains(s.Trim) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Takes over a user status that SAP has been sent: the configured status texts leave
    ''' statlist, newstat is added, and the category is rebuilt.
    ''' </summary>
    Public Sub change_appstat(ByVal newstat As String)
        Dim appstats As New List(Of String)
        For Each category As String In New String() {"new", "acc", "wrk", "rev", "res", "cls", "sto"}
            For Each s As String In configured_status(category)
                If s.Trim <> "" Then appstats.Add(s.Trim)
            Next
        Next
        Dim tokens As New List(Of String)
        For Each t As String In statlist.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If Not appstats.Contains(t) Then tokens.Add(t)
        Next
        tokens.Add(newstat.Trim)
        statlist = String.Join(" ", tokens.ToArray)
        appstatlist = newstat.Trim
        build_userstatcategory()
    End Sub

    ''' <summary>
    ''' Customer, equipment and serial number of the operation's order are changed in SAP through
    ''' transaction IW32 (header fields CAUFVD-KUNUM, CAUFVD-EQUNR, CAUFVD-SERIALNR), saved with
    ''' F11. A failed step stops with SAP's message; the row takes the new value only after the
    ''' save.
    ''' </summary>
    Public Sub change_kunnr(ByVal newkunnr As String)
        update_order_field("CAUFVD-KUNUM", newkunnr)
        kunnr = newkunnr
    End Sub

    Public Sub change_equnr(ByVal newequnr As String)
        update_order_field("CAUFVD-EQUNR", newequnr)
        equnr = newequnr
    End Sub

    Public Sub change_sernr(ByVal newsernr As String)
        update_order_field("CAUFVD-SERIALNR", newsernr)
        sernr = newsernr
    End Sub

    Private Sub update_order_field(ByVal fieldname As String, ByVal value As String)
        Dim sapgui As guinet.sapguisession = saplogon()
        Dim mysdia As New sapdialog()
        gui_enter(sapgui, "/NIW32")
        mysdia.check_element("CAUFVD-AUFNR", "")
        sapgui.SetField("CAUFVD-AUFNR", aufnr)
        gui_enter(sapgui, "")
        mysdia.check_element(fieldname, "")
        sapgui.SetField(fieldname, value)
        gui_enter(sapgui, "")
        gui_enter(sapgui, "/11")
        QuitSapgui()
        changelevel += 1
    End Sub

    Private Sub gui_enter(sapgui As guinet.sapguisession, fcode As String)
        Dim message As String = ""
        If Not sapgui.Enter(fcode, True, True, True, message) Then
            QuitSapgui()
            ic.ErrorMessage("", message)
        End If
    End Sub

    ''' <summary>
    ''' Stops with an error when the operation (confirmation number rueck) already has
    ''' confirmations: its equipment may then no longer change.
    ''' </summary>
    Public Sub check_no_order_confirmations()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = "19000101"
        CType(rfc_input.AddNew, simplestring).content = "29991231"
        CType(rfc_input.AddNew, simplestring).content = ""
        CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        CType(rfc_input.AddNew, simplestring).content = rueck
        ic.RfcRequest("CIS.SERVICEORDER_CONFIRMATIONS", "S", rfc_input, rfc_output, True)
        ic.RfcExecuteDeferredCalls(rfcmessages)
        Dim count As Integer = rfc_output.Count
        rfc_input.Clear()
        rfc_output.Clear()
        If count > 0 Then ic.ErrorMessage("ORDER_HAS_CONFIRMATIONS", aufnr.TrimStart("0"c) & " " & vornr)
    End Sub

    ''' <summary>
    ''' Starts a new time confirmation for this operation: one rs09 row in new_confirmation with
    ''' the operation's keys, equipment and customer, dated today.
    ''' </summary>
    Public Sub confirmation_start()
        new_confirmation.Clear()
        Dim c As rs09 = CType(new_confirmation.AddNew, rs09)
        c.aufnr = aufnr
        c.vornr = vornr
        c.rueck = rueck
        c.arbid = arbid
        c.equnr = equnr
        c.eqktx = eqktx
        c.kunnr = kunnr
        c.name1 = name1
        c.bemot = bemot
        c.isdd = Date.Today
        c.iedd = Date.Today
        c.isddymd = Date.Today.ToString("yyyy-MM-dd")
        c.ieddymd = Date.Today.ToString("yyyy-MM-dd")
        confirmation_changelevel += 1
    End Sub

End Class
