' Acts as a controller for customer, material, balance, visit, inquiry, offer, order and checklist
' screens, mostly moving action parameters and dictionary values into shared objects before
' switching screens. Remote reads share the rfc_input and rfc_output buffers, so each user clears
' them before filling its positional input rows and clears them again after parsing the
' tab-separated output rows. Visit, inquiry and order handlers usually set kunnr and reload
' customer data with sapkna1.read_sapdata_immediate, then call init or read on the document object
' before naming the next screen. The two shared MyTiles functions call addon methods by reflection
' and turn addon error messages into info messages.
Imports System.Reflection
Imports System.Web

Partial Public Class veltemex
    Inherits S10_veltemex

    Public Sub requestMaterialStocks()
        Dim matnr As String
        matnr = dictionary.GetItem("MATNR")
        ' With no MATNR the method returns before clearing matstocks, so rows from the previous
        ' material stay in the list.
        If matnr = "" Then Exit Sub

        matstocks.Clear()

        ' rfc_input and rfc_output are shared with other handlers, so they are emptied first and
        ' stale rows do not reach this call.
        rfc_input.Clear()
        rfc_output.Clear()

        Dim p As simplestring
        p = rfc_input.AddNew
        p.content = matnr

        ic.RfcRequest("CIS.MATERIALSTOCKS", "S", rfc_input, rfc_output, True)

        ' RfcExecuteDeferredCalls runs before rfc_output is read, and it collects any messages
        ' into rfcmessages, which are shown after parsing.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        For Each s As simplestring In rfc_output
            Dim a() As String
            ' Each row must hold at least nine tab-separated fields in a fixed order, such as
            ' plant, plant name, location, location name, four quantities and a unit; fewer fields
            ' make a(8) throw IndexOutOfRangeException.
            a = s.content.Split(Chr(9))

            Dim m As mard
            m = matstocks.AddNew
            m.matnr = matnr
            m.werks = a(0).Trim
            m.wname = a(1).Trim
            m.lgort = a(2).Trim
            m.lname = a(3).Trim
            ' The quantities are stored as trimmed strings in the str fields and are not parsed
            ' here.
            m.strlabst = a(4).Trim
            m.strumlme = a(5).Trim
            m.strinsme = a(6).Trim
            m.strretme = a(7).Trim
            m.meins = a(8).Trim
        Next

        For Each sp As s10cisaddon.addonrfcmsg In rfcmessages
            ic.InfoMessage(sp.msg)
        Next

        ' The buffers are emptied again so that later users of rfc_input and rfc_output start
        ' empty.
        rfc_input.Clear()
        rfc_output.Clear()
    End Sub

    ''' <summary>
    ''' Fills matpositions_diagram with one row per order item of the current customer for the given
    ''' material, limited to the last materials_years years.
    ''' </summary>
    Public Sub read_matpositions_diagram(ByVal matnr As String)
        matpositions_diagram.Clear()
        matpositions_input.Clear()

        ' The remote function reads its input by position, so the six rows must keep this order:
        ' kunnr, sales org, channel, division, start date and material.
        Dim s As simplestring
        s = matpositions_input.AddNew
        s.content = kunnr

        s = matpositions_input.AddNew
        ' A non-empty configured list takes priority over the single value from the dictionary,
        ' and the same rule is used for VTWEG and SPART below.
        If myuser.mycisconfig.ordervkorglist <> "" Then
            s.content = myuser.mycisconfig.ordervkorglist
        Else
            s.content = dictionary.GetItem("VKORG")
        End If

        s = matpositions_input.AddNew
        If myuser.mycisconfig.ordervtweglist <> "" Then
            s.content = myuser.mycisconfig.ordervtweglist
        Else
            s.content = dictionary.GetItem("VTWEG")
        End If

        s = matpositions_input.AddNew
        If myuser.mycisconfig.orderspartlist <> "" Then
            s.content = myuser.mycisconfig.orderspartlist
        Else
            s.content = dictionary.GetItem("SPART")
        End If

        s = matpositions_input.AddNew
        ' If materials_years is 2, this is the date two years before today, formatted as eight
        ' digits. Using InvariantCulture keeps the digits and calendar independent of the user's
        ' culture.
        s.content = Today.AddYears(-materials_years).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)

        s = matpositions_input.AddNew
        s.content = matnr

        ic.RfcRequest("CIS.CUSTOMER_MATERIAL_ORDERS", "S", matpositions_input, matpositions_output)

        For Each s In matpositions_output
            Dim a() As String
            ' Each output row needs twelve tab-separated fields, or a(11) throws.
            a = s.content.Split(Chr(9))

            Dim p As vbapmini1
            p = matpositions_diagram.AddNew

            p.audat = parseDate(a(0).Trim)
            p.vbeln = a(1).Trim
            ' Leading zeros are stripped, so "000010" becomes "10", and an all-zero value becomes
            ' an empty string.
            p.posnr = a(2).Trim.TrimStart("0"c)
            p.matnr = a(3).Trim
            p.wktnr = a(4).Trim
            ' decparse receives the raw untrimmed field, unlike the text fields, which are trimmed
            ' here.
            p.kwmeng = decparse(a(5))
            p.vrkme = a(6).Trim
            p.netwr = decparse(a(7))
            p.waerk = a(8).Trim
            p.vkorg = a(9).Trim
            p.vtweg = a(10).Trim
            p.spart = a(11).Trim
        Next

        matpositions_input.Clear()
        matpositions_output.Clear()
    End Sub
    Public Sub RequestOperation()
        myservice.RequestOperation()
    End Sub

    Public Sub sort_operations()
        myservice.sort_operations()
    End Sub

    Public Sub sort_absences()
        myservice.sort_absences()
    End Sub

    Public Sub sort_confirmations()
        myservice.sort_confirmations()
    End Sub

    Public Sub sort_movements()
        myservice.sort_movements()
    End Sub

    Public Sub sort_reservations()
        myservice.sort_reservations()
    End Sub

    Public Sub sort_requisitions()
        myservice.sort_requisitions()
    End Sub

    ''' <summary>
    ''' Errors from sapgui.Logoff are swallowed so that the session logoff below still runs.
    ''' </summary>
    Public Sub exit_logoff()
        If sapgui IsNot Nothing Then
            Try
                sapgui.Logoff()
            Catch ex As Exception

            End Try
        End If

        ic.Session.Logoff()
    End Sub

    Public Sub select_debitor()

        ' The action parameter becomes the customer key, monitor data is read for it and then the
        ' monitor screen is shown; select_kunnr repeats these same three steps.
        slot.kunnr.SetUserInput(ic.ActionParameter)
        read_monitor_data()
        ic.NextScreen("menu_monitor")
    End Sub

    Public Sub select_kunnr()

        slot.kunnr.SetUserInput(ic.ActionParameter)
        read_monitor_data()
        ic.NextScreen("menu_monitor")
    End Sub

    Public Sub select_debitor_diagram_cutomerstimetable()
        ' The action parameter is converted implicitly to an index into mycustomers, so a
        ' non-numeric value throws InvalidCastException and an index outside the list throws an
        ' out-of-range error.
        Dim idx As Integer = ic.ActionParameter()
        Dim d As mycustomer
        d = mycustomers(idx)
        slot.kunnr.SetUserInput(d.kunnr)
        read_monitor_data()
        ic.NextScreen("menu_monitor")
    End Sub

    Public Sub select_view()

        Dim s As String = ic.ActionParameter
        ' Customer data is reloaded before the switch only for screens outside this list, because
        ' the listed screens do not depend on the current kunnr.
        If s <> "menu_tiles" AndAlso s <> "menu_settings" AndAlso s <> "menu_suche" AndAlso s <> "menu_calendar" AndAlso s <> "menu_reports" AndAlso s <> "menu_spesen" _
            AndAlso s <> "menu_absence" AndAlso s <> "menu_matres" AndAlso s <> "menu_servicelist" AndAlso s <> "menu_serviceorder" Then
            sapkna1.read_sapdata_immediate(kunnr)
        End If

        ic.NextScreen(s)
    End Sub

    Public Sub RequestBalancePeriods()

        ' allperiods is cleared first, so a missing year key or no matching knc1 row leaves it
        ' empty.
        allperiods.Clear()

        If Not dictionary.ContainsKey("BALANCESGJAHR") Then
            Exit Sub
        End If

        Dim gjahr, bukrs As String
        gjahr = dictionary.GetItem("BALANCESGJAHR")
        bukrs = dictionary.GetItem("BALANCESBUKRS")

        For Each b As knc1 In allknc1

            ' Only the first knc1 row with the requested year and company key is expanded, because
            ' the loop ends with Exit For.
            If b.gjahr = gjahr And b.bukrs = bukrs Then

                Dim umsav As Decimal

                umsav = b.umsav

                Dim c As knc1period
                Dim s As String
                ' Sixteen period rows are built from the fields um01u to um16u, um01h to um16h and
                ' um01s to um16s, which are read by name.
                For x = 1 To 16
                    c = allperiods.AddNew
                    c.period = x.ToString
                    s = x.ToString("00")

                    c.umxxu = b.ByName("um" & s & "u")
                    c.umxxh = b.ByName("um" & s & "h")
                    c.umxxs = b.ByName("um" & s & "s")

                    ' This is a running balance that starts at umsav. For example, with umsav 100,
                    ' um01s 50 and um01h 30, period 1 shows 120; if period 2 has s 0 and h 20, it
                    ' shows 100. The umxxu values are not part of the balance.
                    umsav = umsav + c.umxxs - c.umxxh

                    c.umxxd = umsav

                Next

                Exit For
            End If
        Next
    End Sub

    Public Sub RequestBalancePeriodItems()
        allbsad.Clear()

        Dim bukrs, gjahr, monat As String
        bukrs = dictionary.GetItem("BALANCESBUKRS")
        gjahr = dictionary.GetItem("BALANCESGJAHR")
        monat = dictionary.GetItem("BALANCESMONAT")

        ' All three keys must be non-empty, otherwise allbsad stays cleared.
        If bukrs = "" OrElse gjahr = "" Then Exit Sub

        If monat = "" Then Exit Sub

        ' A single-digit month such as "3" becomes "03" so that it matches the two-character MONAT
        ' field.
        monat = monat.PadLeft(2, "0"c)

        ' Single quotes in each value are doubled, so a value like O'B becomes O''B inside the
        ' quoted literal. allbsad and allbsid are both selected with the same filter before the
        ' deferred calls run.
        allbsad.RfcDatabaseSelect("BUKRS = '" & Replace(bukrs, "'", "''") & "' AND KUNNR = '" & Replace(kunnr, "'", "''") & "' AND GJAHR = '" & Replace(gjahr, "'", "''") & "' AND MONAT = '" & Replace(monat, "'", "''") & "'")
        allbsid.RfcDatabaseSelect("BUKRS = '" & Replace(bukrs, "'", "''") & "' AND KUNNR = '" & Replace(kunnr, "'", "''") & "' AND GJAHR = '" & Replace(gjahr, "'", "''") & "' AND MONAT = '" & Replace(monat, "'", "''") & "'")

        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' The allbsid rows are copied into allbsad, so allbsad holds both sets, and they are then
        ' ordered together by posting date, document and line item.
        For Each b As bsid In allbsid
            Dim n As bsad
            n = allbsad.AddNew
            n.ic.Copy(b)
        Next

        allbsad.Sort("budat,belnr,buzei")
    End Sub

    Public Sub change_customer_contact()

        ' RequestContactTexts runs before the contact is chosen and before the contact screen
        ' opens.
        RequestContactTexts()

        Dim partner As String

        partner = dictionary.GetItem("PARTNER")

        ' If no contact matches PARTNER, mycontact keeps its previous value and the screen still
        ' opens.
        For Each c As contact In contacts
            If partner = c.partner Then
                mycontact = c
                ' The contact is given a back-reference to this object before read() is called.
                mycontact.mys10cis = Me
                mycontact.partner = c.partner
                mycontact.read()
                Exit For
            End If
        Next

        ic.NextScreen("customercontact")
    End Sub

    Public Sub create_customer_contact()

        RequestContactTexts()

        Dim partner As String

        partner = dictionary.GetItem("PARTNER")

        ' A fresh contact is created that is tied only to the current kunnr, with no partner set.
        mycontact = New contact
        mycontact.customer = kunnr

        ic.NextScreen("customercontact")
    End Sub

    Public Sub check_customer_salesarea()

        ' The key fields are set from kunnr and the dictionary values VKORG, VTWKU and SPAKU. A
        ' failed RfcDatabaseRead reports those three values in ERROR_VISIT_SALESUNIT.
        sapknvv.kunnr = kunnr
        sapknvv.vkorg = dictionary.GetItem("VKORG")
        sapknvv.vtweg = dictionary.GetItem("VTWKU")
        sapknvv.spart = dictionary.GetItem("SPAKU")
        If sapknvv.ic.RfcDatabaseRead = False Then
            ic.ErrorMessage("ERROR_VISIT_SALESUNIT", sapknvv.vkorg, sapknvv.vtweg, sapknvv.spart)
        End If

    End Sub
    Public Sub new_customer_visit()
        Dim v As String
        ' When AddonCheckVisitCreation returns True, the addon remote check replaces the sales
        ' area check. Each row it returns is raised through ErrorMessage.
        If AddonCheckVisitCreation() Then

            rfc_input.Clear()
            rfc_output.Clear()

            Dim i As simplestring
            i = rfc_input.AddNew
            i.content = dictionary.GetItem("KUNNR")
            i = rfc_input.AddNew
            i.content = dictionary.GetItem("VKORG")
            i = rfc_input.AddNew
            i.content = dictionary.GetItem("VTWKU")
            i = rfc_input.AddNew
            i.content = dictionary.GetItem("SPAKU")

            ic.RfcRequest("CISADDON.CHECKVISITCREATION", "S", rfc_input, rfc_output, False)

            For Each i In rfc_output
                ic.ErrorMessage("", i.content)

            Next
        Else
            check_customer_salesarea()
        End If


        ' myvisit is reset to a new, non-copied visit for the current customer before the person
        ' dropdown is preselected.
        myvisit.ic.Clear()
        myvisit.copyvisit = False
        myvisit.ktaar = visits_ktaar
        myvisit.kunnr = kunnr

        For Each w As dropdownitem In myvisit.pers2_ddl
            w.selected = ""
        Next

        v = dictionary.GetItem("PARVW_VE")

        For Each a As knvp In customer_partners
            If a.parvw = v Then
                For Each b As dropdownitem In myvisit.pers2_ddl
                    ' Partner numbers and dropdown keys are compared after trimming and stripping
                    ' leading zeros, so "0000012345" matches "12345". A partner matches on either
                    ' kunn2 or pernr.
                    If a.kunn2.Trim.TrimStart("0"c) = b.keyfield.Trim.TrimStart("0"c) _
                        OrElse a.pernr.Trim.TrimStart("0"c) = b.keyfield.Trim.TrimStart("0"c) Then
                        b.selected = "X"
                    End If
                Next
            End If
        Next

        If myuser.mycisconfig.no_contact_selection = False Then

            Dim mybpnum As String
            mybpnum = dictionary.GetItem("MYBPNUM")

            If mybpnum <> "" Then
                For Each b As dropdownitem In myvisit.pers2_ddl
                    ' MYBPNUM is compared with leading zeros stripped but without trimming. The
                    ' entries preselected above stay selected.
                    If mybpnum.TrimStart("0"c) = b.keyfield.TrimStart("0"c) Then
                        b.selected = "X"
                    End If
                Next
            End If
        End If

        ic.NextScreen("customervisit")

    End Sub

    Public Sub change_customer_visit()
        Dim a() As String
        Dim v As String

        ' The parameter must have exactly two colon-separated parts, such as "id:x". Only the
        ' first part is used, as the visit id.
        a = ic.ActionParameter.Split(CChar(":"))

        If a.Length <> 2 Then Exit Sub

        v = a(0)

        If Not locate_myvisit(v) Then
            ic.InfoMessage("", "Internal error, document " & v & " not found")
            Exit Sub
        End If

        ' calling_screen records the current screen before the visit screen opens.
        myvisit.calling_screen = ic.Session.ScreenId

        ' The current customer switches to the visit's customer, and that customer's data is
        ' reloaded.
        kunnr = myvisit.kunnr
        sapkna1.read_sapdata_immediate(kunnr)

        dictionary.Insert("VISIT", myvisit.visitid)
        myvisit.copyvisit = False

        ic.NextScreen("customervisit")
    End Sub

    Public Sub copy_customer_visit()
        Dim a() As String

        Dim v, b As String

        a = ic.ActionParameter.Split(CChar(":"))

        ' The parameter needs three colon-separated parts. The first is the source visit id, the
        ' third becomes ktaar and the second is not used.
        If a.Length <> 3 Then Exit Sub

        v = a(0)

        If Not locate_myvisit(v) Then
            ic.InfoMessage("", "Internal error, document " & v & " not found")
            Exit Sub
        End If
        ' After locate_myvisit succeeds, myvisit is replaced by a new customervisit that is read
        ' by id. copyvisit = True then marks it as a copy of that visit.
        myvisit = New customervisit
        myvisit.calling_screen = ic.Session.ScreenId
        myvisit.visitid = v

        myvisit.read()

        b = myvisit.kunnr
        ' Customer data is reloaded only when the visit belongs to a different customer than the
        ' current one.
        If b <> kunnr Then
            kunnr = b
            sapkna1.read_sapdata_immediate(kunnr)
        End If
        dictionary.Insert("VISIT", myvisit.visitid)
        myvisit.ktaar = a(2)
        myvisit.copyvisit = True

        ic.NextScreen("customervisit")
    End Sub


    Public Sub print_customer_visit()
        Dim a() As String
        Dim v As String

        a = ic.ActionParameter.Split(CChar(":"))

        If a.Length <> 2 Then Exit Sub

        v = a(0)

        If Not locate_myvisit(v) Then
            ic.InfoMessage("", "Internal error, document " & v & " not found")
            Exit Sub
        End If

        myvisit.calling_screen = ic.Session.ScreenId

        kunnr = myvisit.kunnr
        sapkna1.read_sapdata_immediate(kunnr)

        ' The id is stored in the visit field and in the dictionary before read() and
        ' PreparePrintPreview run.
        visit = v
        dictionary.Insert("VISIT", visit)

        myvisit.read()

        myvisit.copyvisit = False
        myvisit.PreparePrintPreview()
        ic.NextScreen("customervisit.preview")
    End Sub

    Public Sub new_inquiry()
        check_customer_salesarea()


        ' leads_inquirytype is a comma-separated list that is compared without trimming. With
        ' "ZL,ZM", the type "ZL" takes the lead path, but with "ZL, ZM" the entry " ZM" does not
        ' match "ZM".
        If myuser.mycisconfig.leads_inquirytype.Split(CChar(",")).Contains(inquirytype) Then
            mycustomerinquiry.init_create_lead(inquirytype)
            ' inquirytype is cleared on both paths, so the next creation needs a new type.
            inquirytype = ""
            ic.NextScreen("customerlead")
            Exit Sub
        End If

        mycustomerinquiry.init_create(inquirytype)
        inquirytype = ""

        ic.NextScreen("customerinquiry")


    End Sub

    Public Sub new_offer()
        check_customer_salesarea()

        ' offertype is used once and then cleared, the same as inquirytype and ordertype.
        mycustomeroffer.init_create(offertype)
        offertype = ""

        ic.NextScreen("customeroffer")

    End Sub

    Public Sub change_inquiry()
        Dim s As String
        Dim auart As String

        s = ic.ActionParameter()

        kunnr = dictionary.GetItem("KUNNR")
        sapkna1.read_sapdata_immediate(kunnr)
        check_customer_salesarea()

        auart = ""

        ' The parameter is compared with document numbers that have their leading zeros stripped,
        ' so "4711" matches "0000004711". Within one list the last match wins, and the later lists
        ' are searched only if no type has been found yet.
        For Each a As order In allinquiries
            If s = a.vbeln.TrimStart("0"c) Then
                auart = a.auart
            End If
        Next

        If auart = "" Then

            For Each b As order In newinquiries
                If s = b.vbeln.TrimStart("0"c) Then
                    auart = b.auart
                End If
            Next

        End If

        If auart = "" Then

            For Each c As order In leads
                If s = c.vbeln.TrimStart("0"c) Then
                    auart = c.auart
                End If
            Next

        End If

        If myuser.mycisconfig.leads_inquirytype.Split(CChar(",")).Contains(auart) Then
            mycustomerinquiry.init_change_lead(s)

            ic.NextScreen("customerlead")
            Exit Sub
        End If

        mycustomerinquiry.init_change(s)

        ic.NextScreen("customerinquiry")

    End Sub

    Public Sub change_offer()
        Dim s As String

        s = ic.ActionParameter()

        kunnr = dictionary.GetItem("KUNNR")
        sapkna1.read_sapdata_immediate(kunnr)

        mycustomeroffer.init_change(s)

        ic.NextScreen("customeroffer")

    End Sub

    Public Sub new_order()
        check_customer_salesarea()

        mycustomerorder.init_create(ordertype)
        ordertype = ""

        ic.NextScreen("customerorder")
    End Sub

    Public Sub new_order_from_offer()
        Dim s, x(), m, o As String

        s = ic.ActionParameter

        ' The parameter must contain a colon, otherwise x(1) throws. An empty first part ends the
        ' call.
        x = s.Split(CChar(":"))

        m = x(0)
        o = x(1)

        If m = "" Then Exit Sub


        mycustomerorder.init_create_from_offer(m, o)
        ic.NextScreen("customerorder")
    End Sub

    Public Sub change_order()
        Dim s As String
        s = ic.ActionParameter()

        ' Without a KUNNR entry nothing is changed and no screen switch happens.
        If dictionary.ContainsKey("KUNNR") = False Then Exit Sub

        kunnr = dictionary.GetItem("KUNNR")
        sapkna1.read_sapdata_immediate(kunnr)

        mycustomerorder.init_change(s)

        ic.NextScreen("customerorder")

    End Sub

    Public Sub build_myvisit()
        myvisit = ic.ClassRep("customervisit")
    End Sub

    Public Sub goto_administration()

        ic.NextScreen("menu_administration")

    End Sub

    Public Sub goto_offers()

        ic.NextScreen("menu_offers")

    End Sub

    Public Sub goto_visits()

        ic.NextScreen("menu_visits")

    End Sub

    Public Sub goto_sessions()

        ic.NextScreen("menu_sessions")

    End Sub

    Public Sub goto_tickets()

        ic.NextScreen("menu_tickets")

    End Sub

    Public Sub goto_clists()

        ic.NextScreen("menu_clists")

    End Sub

    Public Sub clist_goto_create()
        myclist.ic.Clear()
        myclist.status = "create"
        myclist.create_set_defaults()
        ic.NextScreen("menu_clist_main")
    End Sub

    Public Sub clist_goto_update()
        myclist.ic.Clear()
        ' The checklist id comes from the action parameter. Its details are read before the status
        ' is set.
        myclist.id = ic.ActionParameter()
        myclist.read_details()
        myclist.status = "update"
        ic.NextScreen("menu_clist_main")
    End Sub

    Public Sub clist_goto_copy()
        myclist.ic.Clear()
        myclist.id = ic.ActionParameter()
        myclist.read_details()
        ' After the source details are read, the id is blanked so that the copy has no id of its
        ' own.
        myclist.id = ""
        myclist.status = "copy"
        myclist.copy_set_defaults()
        ic.NextScreen("menu_clist_main")
    End Sub

    Public Sub sort_clists()

        myclistadmin.sort_clists()

    End Sub

    Public Shared Function MyTilesAddonAction(ByVal methodName As String, ByVal customernumbers As List(Of String), ByVal visit_kunnr As String, ByVal info1 As String, ByVal info2 As String, ByVal info3 As String) As Boolean

        ' An addoncontrol value of "0" turns off all addon calls, and the function returns False.
        Select Case mys10cis.addoncontrol
            Case "0" : Return False
            Case Else

                Dim m As MethodInfo = AddonMethodInfo(methodName)
                ' If AddonMethodInfo returns Nothing for the name, the function returns False.
                If m Is Nothing Then
                    Return False
                End If

                ' The array order must match the addon method's parameters: the dictionary
                ' contents, the customer numbers, the visit customer and three info strings.
                Dim parameters() As Object = New Object() {dictionary.dict, customernumbers, visit_kunnr, info1, info2, info3}

                Try
                    ' The Object returned by Invoke is converted implicitly to Boolean.
                    Return m.Invoke(addoncis, parameters)
                Catch ex As Exception

                    Dim err As NormeLor.ErrorMessageException = Nothing
                    ' Exceptions thrown inside the invoked method arrive wrapped by reflection, so
                    ' the inner exception is checked for an addon error message.
                    err = TryCast(ex.InnerException, NormeLor.ErrorMessageException)

                    If err IsNot Nothing Then
                        ' The addon text is HTML-encoded before it is placed into the markup, and
                        ' the call then returns False instead of failing.
                        NormeLor.Any.UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & HttpUtility.HtmlEncode(err.msgtext) & "</div><br>")
                        Return False
                    Else
                        ' Any other exception is thrown again to the caller.
                        Throw ex
                    End If
                End Try
        End Select

    End Function
    ''' <summary>
    ''' Display or change tiles in MyTiles via Addon interfaces
    ''' </summary>
    ''' <param name="methodName">Must be defined in veltemex addon</param>
    ''' <param name="customernumbers">List of customer numbers, if in group scope. Must have at least one or empty customer number (in case of local scope) </param>
    ''' <param name="visit_kunnr">Customer number that is eventually used for visit creation</param>
    ''' <param name="tileattributes">Attributes ready to be extended and changed</param>
    ''' <returns>True if anything happened so that page must be redrawn</returns>
    Public Shared Function MyTilesAddon(ByVal methodName As String, ByVal customernumbers As List(Of String), ByVal visit_kunnr As String, ByVal tileattributes As Dictionary(Of String, String)) As Boolean

        Select Case mys10cis.addoncontrol
            Case "0" : Return False
            Case Else

                Dim m As MethodInfo = AddonMethodInfo(methodName)
                If m Is Nothing Then
                    Return False
                End If

                ' The same tileattributes dictionary instance is passed to the addon, so changes
                ' the addon makes to it are visible to the caller.
                Dim parameters() As Object = New Object() {dictionary.dict, customernumbers, visit_kunnr, tileattributes}

                Try
                    Return m.Invoke(addoncis, parameters)
                Catch ex As Exception

                    Dim err As NormeLor.ErrorMessageException = Nothing
                    err = TryCast(ex.InnerException, NormeLor.ErrorMessageException)

                    ' As in MyTilesAddonAction, an addon error message is shown as an info message
                    ' and returns False, and any other exception is thrown again.
                    If err IsNot Nothing Then
                        NormeLor.Any.UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & HttpUtility.HtmlEncode(err.msgtext) & "</div><br>")
                        Return False
                    Else
                        Throw ex
                    End If
                End Try
        End Select

    End Function


End Class
