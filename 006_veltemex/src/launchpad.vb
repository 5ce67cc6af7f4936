Imports NormeLor
Imports System.Web

''' <summary>
''' Builds the launchpad's tiles for the current user and sends tile clicks to the right handler.
''' Each feature has three methods: a _prepare method that creates the tile and queues backend work,
''' a _final method that turns the results into indicator and bottom text, and an _action method
''' that runs when the tile is clicked. Tiles, current_kunnr and current_name1 are used here without
''' being declared in this class, so they come from S10_launchpad.
''' </summary>
Public Class launchpad
    Inherits S10_launchpad

    ''' <summary>
    ''' Holds the customer numbers behind the customer search tile; the same list is also passed to
    ''' addon tiles. It stays Nothing until the first build_mytiles call fills it, so later builds
    ''' on the same instance reuse it instead of reading all customers again.
    ''' </summary>
    Dim cn As List(Of String) = Nothing

    ''' <summary>
    ''' Works in three phases whose order matters. First, every _prepare call creates its tile, and
    ''' ids follow this call order. Next, one RfcExecuteDeferredCalls fetches the queued results
    ''' together. Last, the loop hands each tile to its _final method. Addon tiles are appended at
    ''' the very end. A _final method that ran before the execute call would find no answer rows in
    ''' rfc_output.
    ''' </summary>
    Public Sub build_mytiles()

        If cn Is Nothing Then
            cn = New List(Of String)
            mys10cis.build_mycustomers_all()
            For Each mycust As mycustomer In mys10cis.mycustomers_all
                ' Customers whose name1 ends with " (*)" are left out, so they count neither in
                ' the search tile indicator nor in the list handed to addons.
                If Not (mycust.name1.EndsWith(" (*)")) Then
                    cn.Add(mycust.kunnr)
                End If
            Next
        End If

        ' Becomes True only when all four dictionary entries are non-empty; one missing entry
        ' keeps the service order, confirmations, absences and service list tiles hidden.
        Dim flag_sis As Boolean
        If dictionary.GetItem("/GUIXT/SIS001") <> "" Then
            If dictionary.GetItem("/GUIXT/SIS002") <> "" Then
                If dictionary.GetItem("/GUIXT/SIS003") <> "" Then
                    If dictionary.GetItem("/GUIXT/SIS004") <> "" Then
                        flag_sis = True
                    End If
                End If
            End If
        End If

        ' True whenever a MYPERNR value exists. Together with their config flags, the service
        ' order, expenses, confirmations and absences tiles require it.
        Dim flag_auth As Boolean
        If dictionary.GetItem("MYPERNR") <> "" Then
            flag_auth = True
        End If


        Dim cisconfig As cisconfig = mys10cis.myuser.mycisconfig

        ' Logout is prepared first and always passed True, so it gets id "1" and its _final runs
        ' before every other. That _final reads current_kunnr and current_name1 back from the
        ' backend answer.
        build_tile_logout_prepare(True)

        build_tile_suche_prepare(cisconfig.tab_suche AndAlso mys10cis.check_layout_part("tiles", "customers"))
        build_tile_calendar_prepare(cisconfig.tab_calendar AndAlso mys10cis.check_layout_part("tiles", "nextvisit"))
        build_tile_serviceorder_prepare(cisconfig.tab_serviceorder AndAlso flag_sis AndAlso flag_auth AndAlso mys10cis.check_layout_part("tiles", "serviceorder"))

        build_tile_contact_prepare(cisconfig.tab_monitor AndAlso mys10cis.check_layout_part("tiles", "contact"))
        build_tile_monitor_prepare(cisconfig.tab_monitor AndAlso mys10cis.check_layout_part("tiles", "nextcustomer"))
        build_tile_drucker_prepare(cisconfig.tab_drucker AndAlso mys10cis.check_layout_part("tiles", "pdf"))
        build_tile_settings_prepare(mys10cis.check_layout_part("tiles", "settings"))
        build_tile_ticketusers_prepare((is_admin() AndAlso mys10cis.check_layout_part("tiles", "useradministration")))
        build_tile_configuration_prepare((is_admin() AndAlso mys10cis.check_layout_part("tiles", "configuration")))
        ' This flag is only config-based, with no layout or admin check. build_tile_clists_final
        ' decides the tile's visibility again after results arrive.
        build_tile_clists_prepare(cisconfig.tab_monitor AndAlso cisconfig.tab_suche)
        build_tile_sessions_prepare((is_admin() AndAlso mys10cis.check_layout_part("tiles", "sessions")))

        ' Marketing
        build_tile_orders_prepare(cisconfig.tab_orders AndAlso mys10cis.check_layout_part("tiles", "orders"))
        build_tile_offers_prepare(cisconfig.tab_offers AndAlso mys10cis.check_layout_part("tiles", "offers"))
        build_tile_inquiries_prepare(cisconfig.tab_inquiries AndAlso mys10cis.check_layout_part("tiles", "inquiries"))
        build_tile_invoice_prepare(cisconfig.tab_faktura AndAlso mys10cis.check_layout_part("tiles", "invoice"))
        build_tile_expenses_prepare((cisconfig.tab_spesen AndAlso flag_auth AndAlso mys10cis.check_layout_part("tiles", "expenses")))
        build_tile_reports_prepare(cisconfig.tab_reports AndAlso mys10cis.check_layout_part("tiles", "reports"))
        build_tile_campaigns_prepare(cisconfig.tab_campaigns AndAlso mys10cis.check_layout_part("tiles", "campaigns"))
        build_tile_notifications_prepare(cisconfig.tab_monitor AndAlso mys10cis.check_layout_part("tiles", "notifications"))
        build_tile_complaints_prepare(cisconfig.tab_monitor AndAlso mys10cis.check_layout_part("tiles", "complaints"))
        build_tile_confirmations_prepare(cisconfig.tab_servicelist AndAlso flag_sis AndAlso flag_auth AndAlso mys10cis.check_layout_part("tiles", "confirmations"))
        build_tile_absences_prepare(cisconfig.tab_absence AndAlso flag_sis AndAlso flag_auth AndAlso mys10cis.check_layout_part("tiles", "absences"))
        build_tile_servicelist_prepare(cisconfig.tab_servicelist AndAlso flag_sis AndAlso mys10cis.check_layout_part("tiles", "servicelist"))

        cisconfig = Nothing

        ' write all deferred RFC calls to the backend
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' Assigned after the deferred calls ran, so every _prepare above that sent current_kunnr
        ' used its value from before this build. The _final methods then run in tile creation
        ' order. Logout, calendar and service order may each overwrite current_kunnr, so tiles
        ' finalised after them (contact, monitor, orders, offers and others) store the last value
        ' written.
        current_kunnr = mys10cis.kunnr
        For Each mytile As tile In mytiles
            ' Hidden tiles keep their tabname and still reach their _final method, which returns
            ' early on its own active check; only a tile created with no name matches the empty
            ' case. Addon tiles have no case here because build_tile_addon finishes them on
            ' creation.
            Select Case mytile.tabname
                Case ""
                    ' ausgeblendete kachel

                Case "suche"
                    build_tile_suche_final(mytile)

                Case "calendar"
                    build_tile_calendar_final(mytile)
                Case "serviceorder"
                    build_tile_serviceorder_final(mytile)

                Case "contact"
                    build_tile_contact_final(mytile)
                Case "monitor"
                    build_tile_monitor_final(mytile)
                Case "drucker"
                    build_tile_drucker_final(mytile)
                Case "settings"
                    build_tile_settings_final(mytile)
                Case "ticketusers"
                    build_tile_ticketusers_final(mytile)
                Case "configuration"
                    build_tile_configuration_final(mytile)
                Case "clists"
                    build_tile_clists_final(mytile)
                ' singleclist tiles do not come from a _prepare call; build_tile_clists_final
                ' appends them to mytiles during this loop.
                Case "singleclist"
                    build_tile_singleclist_final(mytile)
                Case "sessions"
                    build_tile_sessions_final(mytile)

                    ' Marketing
                Case "orders"
                    build_tile_orders_final(mytile)
                Case "offers"
                    build_tile_offers_final(mytile)
                Case "inquiries"
                    build_tile_inquiries_final(mytile)
                Case "invoice"
                    build_tile_invoice_final(mytile)
                Case "expenses"
                    build_tile_expenses_final(mytile)
                Case "reports"
                    build_tile_reports_final(mytile)
                Case "campaigns"
                    build_tile_campaigns_final(mytile)
                Case "notifications"
                    build_tile_notifications_final(mytile)
                Case "complaints"
                    build_tile_complaints_final(mytile)
                Case "confirmations"
                    build_tile_confirmations_final(mytile)
                Case "absences"
                    build_tile_absences_final(mytile)
                Case "servicelist"
                    build_tile_servicelist_final(mytile)

                Case "logout"
                    build_tile_logout_final(mytile)

            End Select
        Next


        ' addon tiles
        For addoncount = 1 To 8
            ' Checks layout parts "addon1" to "addon8". A tile is created for each of the eight
            ' even when its layout part is off, so ids keep increasing through all of them.
            Dim layoutpart = "addon" & addoncount.ToString
            build_tile_addon(mys10cis.check_layout_part("tiles", layoutpart), layoutpart)
        Next

    End Sub

    ''' <summary>
    ''' Appends a tile to mytiles and takes its id from the list size after the add, so the first
    ''' tile gets "1" and the fifth "5"; tileaction finds tiles by this id. A new tile starts active
    ''' ("X") with size "1x1", and callers hide it by setting active to "".
    ''' </summary>
    Public Function NewTile(tabname As String, Optional layoutpart As String = "") As tile
        NewTile = mytiles.AddNew
        NewTile.id = mytiles.Count.ToString
        NewTile.tabname = tabname
        NewTile.size = "1x1"
        NewTile.active = "X"
        ' Without an explicit layout part the tab name is used: NewTile("orders") gets layoutpart
        ' "orders", while NewTile("calendar", "nextvisit") gets "nextvisit".
        If layoutpart = "" Then
            NewTile.layoutpart = tabname
        Else
            NewTile.layoutpart = layoutpart
        End If
    End Function


    ''' <summary>
    ''' Clears the dictionary, then copies every public property of the tile into it as text, keyed
    ''' by property name. build_tile_addon passes this dictionary to the addon and reads the changes
    ''' back with AttributesToTile.
    ''' </summary>
    Public Sub TileToAttributes(t As tile, a As Dictionary(Of String, String))
        a.Clear
        For Each p In t.GetType.GetProperties
            a.Add(p.Name, p.GetValue(t, Nothing).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Writes back only properties whose names appear as keys; properties missing from the
    ''' dictionary keep their current values.
    ''' </summary>
    Public Sub AttributesToTile(a As Dictionary(Of String, String), t As tile)
        For Each p In t.GetType.GetProperties
            Dim v As String = ""
            If a.TryGetValue(p.Name, v) Then
                p.SetValue(t, v, Nothing)
            End If
        Next
    End Sub


    ''' <summary>
    ''' The action parameter is compared with the ids NewTile assigned. Inactive tiles are skipped,
    ''' so clicking a hidden tile does nothing, and the loop stops after the first match.
    ''' </summary>
    Public Sub tileaction()

        Dim myparameter = ic.ActionParameter

        For Each mytile As tile In mytiles
            If mytile.id = myparameter AndAlso mytile.active = "X" Then

                Select Case mytile.tabname
                    Case ""
                        ' ausgeblendete kachel
                    Case "suche"
                        tile_suche_action(mytile)
                    Case "calendar"
                        tile_calendar_action(mytile)
                    Case "serviceorder"
                        tile_serviceorder_action(mytile)

                    Case "contact"
                        tile_contact_action(mytile)
                    Case "monitor"
                        tile_monitor_action(mytile)
                    Case "drucker"
                        tile_drucker_action(mytile)
                    Case "settings"
                        tile_settings_action(mytile)
                    Case "ticketusers"
                        tile_ticketusers_action(mytile)
                    Case "configuration"
                        tile_configuration_action(mytile)
                    Case "clists"
                        tile_clists_action(mytile)
                    Case "singleclist"
                        tile_singleclist_action(mytile)
                    Case "sessions"
                        tile_sessions_action(mytile)

                        ' Marketing
                    Case "orders"
                        tile_orders_action(mytile)
                    Case "offers"
                        tile_offers_action(mytile)
                    Case "inquiries"
                        tile_inquiries_action(mytile)
                    Case "invoice"
                        tile_invoice_action(mytile)
                    Case "expenses"
                        tile_expenses_action(mytile)
                    Case "reports"
                        tile_reports_action(mytile)
                    Case "campaigns"
                        tile_campaigns_action(mytile)
                    Case "notifications"
                        tile_notifications_action(mytile)
                    Case "complaints"
                        tile_complaints_action(mytile)
                    Case "confirmations"
                        tile_confirmations_action(mytile)
                    Case "absences"
                        tile_absences_action(mytile)
                    Case "servicelist"
                        tile_servicelist_action(mytile)

                    Case "addon"
                        tile_addon_action(mytile)

                    Case "logout"
                        tile_logout_action(mytile)

                End Select
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts False and becomes True as soon as the session user equals the username of any listed
    ''' administrator.
    ''' </summary>
    Public Function is_admin() As Boolean
        is_admin = False
        For Each user As cisuser In mys10cis.myuser.administrators
            If ic.Session().User = user.username Then
                is_admin = True
                Exit For
            End If
        Next
        ' falls keine administratoren benannt -> alle user durchlassen
        If mys10cis.myuser.administrators.Count = 0 Then
            ' With an empty administrator list everyone passes, so admin-only tiles appear for
            ' every user until at least one administrator is configured.
            is_admin = True
        End If
    End Function

    Public Sub build_tile_suche_prepare(active As Boolean)
        ' The tile is matched by tabname "suche" in the loops, but its layout part is "customers";
        ' build_mytiles checks visibility under that name.
        Dim mytile As tile = NewTile("suche", "customers")
        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CUSTOMERS"))
        mytile.icon = "icons/icon_customers.png"
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

    End Sub
    Public Sub build_tile_suche_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        ' Count of cn, so customers whose name ends in " (*)" are excluded from the number shown.
        mytile.indicator = cn.Count.ToString
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_CUSTOMERS"))
    End Sub

    Public Sub tile_suche_action(mytile As tile)
        ' Setting the customer list to "*" before opening the search screen replaces any single
        ' list chosen earlier through a singleclist tile.
        mys10cis.mycustomers_clist = "*"
        mys10cis.mycustomers_select_clist()
        mys10cis.ic.NextScreen("menu_suche")
    End Sub

    ''' <summary>
    ''' Open orders for customer count
    ''' </summary>
    ''' <param name="active"></param>
    Public Sub build_tile_orders_prepare(active As Boolean)

        ' Sends five positional inputs: the VKORG, VTWEG and SPART lists, the order type list and
        ' "*". For each of the first three, a non-empty value in the user config wins over the
        ' session dictionary value.
        Dim mytile As tile = NewTile("orders")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_ORDERS"))
        mytile.icon = "icons/icon_auftrag.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim mycisconfig As user = mys10cis.myuser
        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.ordervkorglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.ordervkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.ordervtweglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.ordervtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.orderspartlist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.orderspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If
        simplestring = mytile.rfc_input.AddNew
        ' This input has no dictionary fallback, so an empty orderauartlist is sent empty.
        simplestring.content = mycisconfig.mycisconfig.orderauartlist
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"
        ' The call passes True and a key. Its answer reaches rfc_output only after build_mytiles
        ' has run RfcExecuteDeferredCalls, which is why the count is read in _final.
        ic.RfcRequest("CIS.OPEN_ORDERS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "open_orders")

    End Sub

    ''' <summary>
    ''' Open orders for customer evaluation
    ''' </summary>
    ''' <param name="mytile"></param>
    Public Sub build_tile_orders_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        ' Starts at "0" so a tile without answer rows still shows a number. If several rows come
        ' back, each overwrites the indicator and the last row's trimmed text remains.
        mytile.indicator = "0"
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_ORDERS"))

        For Each simplestring As simplestring In mytile.rfc_output
            mytile.indicator = simplestring.content.Trim
        Next

        ' Stores the customer current at finalisation, so a later click opens that customer even
        ' if current_kunnr changes afterwards.
        mytile.info1 = current_kunnr

    End Sub

    ''' <summary>
    ''' Pushbutton pressed -> Nextscreen
    ''' </summary>
    ''' <param name="mytile"></param>
    Public Sub tile_orders_action(mytile As tile)

        ' An empty or unreadable customer number stops the action here, before any selection is
        ' changed or a screen opens.
        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        ' Presets the orders screen to the "openall" year selection and to any creator.
        mys10cis.orders_years = "openall"
        mys10cis.orders_ernam = "*"

        mys10cis.ic.NextScreen("menu_orders")
    End Sub


    ''' <summary>
    ''' offene Angebote für Kunde Anzahl
    ''' </summary>
    ''' <param name="active"></param>
    Public Sub build_tile_offers_prepare(active As Boolean)

        ' Uses the same five-input layout as the orders tile, taking the offer lists from the user
        ' config.
        Dim mytile As tile = NewTile("offers")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_OFFERS"))
        mytile.icon = "icons/icon_angebot.png"
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim mycisconfig As user = mys10cis.myuser
        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.offervkorglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.offervkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.offervtweglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.offervtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.offerspartlist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.offerspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mycisconfig.mycisconfig.offerauartlist
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"

        ic.RfcRequest("CIS.OPEN_OFFERS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "open_offers")

    End Sub

    Public Sub build_tile_offers_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_OFFERS"))

        ' With several answer rows the last one wins, as in the orders tile.
        For Each simplestring As simplestring In mytile.rfc_output
            mytile.indicator = simplestring.content.Trim
        Next

        mytile.info1 = current_kunnr

    End Sub

    Public Sub tile_offers_action(mytile As tile)

        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        ' Presets the offers screen to open documents from any creator and any pernr.
        mys10cis.offers_years = "open"
        mys10cis.offers_ernam = "*"
        mys10cis.offers_pernr = "*"

        mys10cis.ic.NextScreen("menu_offers")
    End Sub

    Public Sub build_tile_servicelist_prepare(active As Boolean)

        ' Unlike most tiles this one queues nothing; it reads the requisitions table directly with
        ' a where clause, so the rows are already loaded before the deferred execution.
        Dim mytile As tile = NewTile("servicelist")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_SERVICELIST"))
        mytile.icon = "icons/icon_servicelist.png"
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim myclause As String
        Dim mydate_von As Date
        Dim mydate_bis As Date

        mydate_von = Date.Today
        mydate_bis = Date.Today

        mydate_von = mydate_von.AddYears(-50)
        mydate_bis = mydate_bis.AddYears(+50)


        ' Single quotes in the dictionary values are doubled before going into the quoted
        ' literals, so a value O'K becomes 'O''K'. Rows with STATU 'B' are excluded.
        myclause = "WERKS = '" & Replace(dictionary.GetItem("CONFIG_SERVICE_CARPLANT"), "'", "''") + "'" & " AND " & "LGORT = '" & Replace(dictionary.GetItem("/GUIXT/SIS003"), "'", "''") & "'" + " AND " + "STATU <> 'B' "

        mys10cis.myservice.requisitionsdb.RfcDatabaseSelect(myclause)

    End Sub

    ''' <summary>
    ''' servicelist für den user
    ''' </summary>
    ''' <param name="mytile"></param>
    Public Sub build_tile_servicelist_final(mytile As tile)
        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_SERVICELIST"))
        ' The indicator is the number of rows that the select in _prepare loaded. The table is
        ' cleared right after counting, and tile_servicelist_action rebuilds it through
        ' build_requisitionsdb, so the service list screen does not depend on what this select
        ' loaded.
        mytile.indicator = mys10cis.myservice.requisitionsdb.Count.ToString

        'Workaround für Problem mit SAP (AT- 18706)
        mys10cis.myservice.requisitionsdb.Clear()

    End Sub

    Public Sub tile_servicelist_action(mytile As tile)

        ' These four settings choose the full list across all intervals and statuses before
        ' build_requisitionsdb loads the data for the screen.
        mys10cis.myservice.listpart = "3"   ' hard coded to complete list
        mys10cis.myservice.listinterval = "ALL"
        mys10cis.myservice.requisitions_selstatus = "0"    ' alle listenteile
        mys10cis.myservice.listpartex = "3B" ' Specify exact status of work to perform an ODATA call

        mys10cis.myservice.build_requisitionsdb()
        mys10cis.ic.NextScreen("menu_servicelist")

    End Sub

    Public Sub build_tile_campaigns_prepare(active As Boolean)

        Dim mytile As tile = NewTile("campaigns")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CAMPAIGNS"))
        mytile.icon = "icons/icon_kampagnen.png"
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        ' CONFIG_CAMPAIGNS is a comma-separated list whose entries may carry a ":" suffix, and
        ' only the part before the first colon is sent. For example, "C1:Spring,C2" is sent as
        ' "C1,C2".
        Dim campaigns As String = dictionary.GetItem("CONFIG_CAMPAIGNS")
        ' With no configuration no request is queued, but the tile stays active and the click
        ' still opens the campaigns screen.
        If campaigns = "" Then
            'OCE-43: nach Designer muss die Kachel unabhängig von der Kampagnengröße angezeigt werden
            Exit Sub
        End If

        Dim mycampaigns As New List(Of String)
        Dim simplestring As simplestring
        For Each campaign As String In campaigns.Split(","c)
            Dim description As String = ""
            If campaign.Contains(":") Then
                Dim mysplit As String() = campaign.Split(":"c)
                Dim mycampaign As String = mysplit(0)
                mycampaigns.Add(mycampaign)
            Else
                mycampaigns.Add(campaign)
            End If
        Next

        If mycampaigns.Count = 0 Then
            'OCE-43: nach Designer muss die Kachel unabhängig von der Kampagnengröße angezeigt werden
            Exit Sub
        End If

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = String.Join(",", mycampaigns.ToArray)

        ic.RfcRequest("CIS.CAMPAIGNS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "campaigns")

    End Sub

    Public Sub build_tile_campaigns_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        Dim count As Integer = 0
        ' The same configuration check runs again, so an unconfigured tile keeps indicator "0" and
        ' no bottom text instead of parsing rows.
        Dim campaigns As String = dictionary.GetItem("CONFIG_CAMPAIGNS")
        If campaigns = "" Then
            'OCE-43: nach Designer muss die Kachel unabhängig von der Kampagnengröße angezeigt werden
            Exit Sub
        End If
        Dim today As Date = Date.Today
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_CAMPAIGNS"))

        ' Each row is tab-separated, with the start date in column 5 and the end date in column 6.
        ' Only campaigns running today count, with both bounds inclusive, so a campaign ending
        ' today is still counted.
        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            Dim startdate As Date = parseDate(mysplit(5).Trim)
            Dim enddate As Date = parseDate(mysplit(6).Trim)
            If (enddate >= today) And (startdate <= today) Then
                count += 1
            End If
        Next

        mytile.indicator = count.ToString
    End Sub

    Public Sub tile_campaigns_action(mytile As tile)

        mys10cis.ic.NextScreen("menu_campaigns")
    End Sub


    Public Sub build_tile_notifications_prepare(active As Boolean)

        ' Sends six positional inputs: the VKORG, VTWEG and SPART notification lists with
        ' dictionary fallbacks, the notification type list falling back to CONFIG_DEFAULT_IWART,
        ' the oldest date as yyyyMMdd, and "*".
        Dim mytile As tile = NewTile("notifications")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_NOTIFICATIONS"))
        mytile.icon = "icons/icon_notifications.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationvkorglist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationvkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If

        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationvtweglist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationvtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationspartlist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If


        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationqmartlist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationqmartlist
        Else
            simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_IWART")
        End If

        ' notificationmaxage counts months: "*" becomes 1000 and an empty value becomes 36. With
        ' the empty setting, for example, the date sent is today minus 36 months.
        Dim age As String = mys10cis.myuser.mycisconfig.notificationmaxage
        If age = "*" Then age = "1000"
        If age = "" Then age = "36"
        Dim myDate As Date
        Dim strDate As String

        myDate = Date.Today
        myDate = myDate.AddMonths(CInt(age) * -1)
        strDate = myDate.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = strDate

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"   ' any status


        ' Calls the same backend function as the complaints tile; the two differ only in the type
        ' list they send and in the request key.
        ic.RfcRequest("CIS.COMPLAINTS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "tile_notifications")

    End Sub

    Public Sub build_tile_notifications_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"

        Dim openanz As Integer = 0

        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_NOTIFICATIONS"))

        ' Counts rows whose column 17 holds "x" or "X" after trimming. Every row must therefore
        ' have at least 18 tab-separated fields.
        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            Dim mystat As String = mysplit(17).Trim
            If mystat.ToUpper = "X" Then
                openanz += 1
            End If
        Next

        mytile.info1 = current_kunnr
        mytile.indicator = openanz.ToString
    End Sub

    Public Sub tile_notifications_action(mytile As tile)

        ' Opens the customer monitor for the customer stored in info1 at finalisation.
        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        mys10cis.ic.NextScreen("menu_monitor")
    End Sub

    Public Sub build_tile_absences_prepare(active As Boolean)

        Dim mytile As tile = NewTile("absences")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_ABSENCES"))
        mytile.icon = "icons/icon_absence.png"
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring
        Dim mydate_von As Date
        Dim mydate_bis As Date

        mydate_von = Date.Today
        mydate_bis = Date.Today
        ' When clicked, tile_absences_action copies info1 into absinterval. info2 is set here but
        ' that action does not read it.
        mytile.info1 = "F"   ' Zeiteinheit "F - Future only"  G - all   P - Past only
        mytile.info2 = "2"   ' Zeiteinheit 1 - Tag / 2 - Woche  / 3 - Monat / 4 - Quartal

        ' The requested range starts today and ends 50 years later; both dates are sent as
        ' yyyyMMdd, followed by myaufnr, myvornr and the KOKRS default.
        mydate_bis = mydate_bis.AddYears(50)

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mydate_von.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mydate_bis.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mys10cis.myservice.myaufnr
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mys10cis.myservice.myvornr
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        ' Uses the same request key as the confirmations tile.
        ic.RfcRequest("CIS.SERVICE_ABSENCES", "S", mytile.rfc_input, mytile.rfc_output, True, "tile_confirmations")
    End Sub

    Public Sub build_tile_absences_final(mytile As tile)
        If mytile.active <> "X" Then Exit Sub

        ' With no rows the indicator shows "-" rather than a count, and the tile stays single
        ' width.
        If mytile.rfc_output.Count = 0 Then
            mytile.indicator = "-"
            mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_TEXT_NOABSENCE"))
        Else
            mytile.size = "2x1"
            ' Starts at Date.MaxValue so the first row always becomes the candidate. A later row
            ' replaces it only with a strictly earlier begin date, so the earliest absence is
            ' shown and, on a tie, the first row wins.
            Dim mydatenext As Date = Date.MaxValue

            For Each simplestring As simplestring In mytile.rfc_output
                Dim mysplit As String() = simplestring.content.Split(vbTab)
                Dim absbegdate As Date = parseDate(mysplit(8).Trim)
                Dim absbegtime As String = parseTime(mysplit(9).Trim)

                If absbegdate < mydatenext Then
                    mydatenext = absbegdate

                    Dim absenddate As Date = parseDate(mysplit(10).Trim)
                    Dim absendtime As String = parseTime(mysplit(11).Trim)
                    Dim abstext As String = mysplit(13).Trim
                    Dim absart As String = mysplit(14).Trim
                    ' Takes the first five characters of the parsed begin time and appends "h";
                    ' the end date and end time read above are not shown.
                    Dim kurzuhrzeit As String = absbegtime.Substring(0, 5) + "h"
                    ' The indicator wording depends on the begin date: the "today" or "tomorrow"
                    ' text, the day name within the next seven days, or the formatted date beyond
                    ' that. An absence starting in three days shows its day name plus time; one in
                    ' ten days shows DateOutput plus time.
                    If absbegdate = Date.Today Then
                        Dim bottom_text = ic.MessageText("TILE_TEXT_TODAY")
                        mytile.indicator = bottom_text & " " & kurzuhrzeit
                    Else
                        If absbegdate = Date.Today.AddDays(1) Then
                            Dim bottom_text = ic.MessageText("TILE_TEXT_TOMORROW")
                            mytile.indicator = bottom_text & " " & kurzuhrzeit
                        Else
                            If absbegdate >= Date.Today AndAlso absbegdate <= Date.Today.AddDays(7) Then
                                mytile.indicator = mys10cis.DayName(absbegdate) & " " & kurzuhrzeit
                            Else
                                mytile.indicator = DateOutput(absbegdate) & " " & kurzuhrzeit
                            End If
                        End If
                    End If
                    ' The bottom text joins column 13 and column 14 with " - ".
                    mytile.bottomtext = HttpUtility.HtmlEncode(abstext & " - " & absart)
                End If
            Next
        End If

    End Sub


    Public Sub tile_absences_action(mytile As tile)
        mys10cis.myservice.absinterval = mytile.info1
        mys10cis.ic.NextScreen("menu_absence")
    End Sub
    Public Sub build_tile_confirmations_prepare(active As Boolean)

        Dim mytile As tile = NewTile("confirmations")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CONFIRMATIONS"))
        mytile.icon = "icons/icon_confirmations.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring
        Dim mydate_von As Date
        Dim mydate_bis As Date

        mydate_von = Date.Today
        mydate_bis = Date.Today

        ' Steps back to the Monday of the current week. DayOfWeek counts Sunday as 0, so (d + 6)
        ' Mod 7 gives the days since Monday: Wednesday (3) goes back 2 days and Sunday (0) goes
        ' back 6. The end date is the Sunday six days after that Monday.
        mydate_von = mydate_von.AddDays(-((CInt(mydate_von.DayOfWeek) + 6) Mod 7))
        mydate_bis = mydate_von.AddDays(6)
        ' info1 and info2 become listinterval and listpart when the tile is clicked.
        mytile.info1 = "CW"   ' Zeiteinheit "CW - Calendar week"  G - all   DA - Day
        mytile.info2 = "1"   ' Zeiteinheit 1 - Tag / 2 - Woche  / 3 - Monat / 4 - Quartal

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mydate_von.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mydate_bis.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mys10cis.myuser.mypernr
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")
        ic.RfcRequest("CIS.SERVICEORDER_CONFIRMATIONS", "S", mytile.rfc_input, mytile.rfc_output, True, "tile_confirmations")


    End Sub


    Public Sub build_tile_confirmations_final(mytile As tile)
        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_CONFIRMATIONS"))

        ' Filterkriterium für Leistungsarten
        Dim mystar As String = dictionary.GetItem("CONFIG_SERVICE_LSTARSELECT")

        ' totaltime collects the week's total in hours; its unit is set to "STD" to match.
        Dim totaltime As New rs09
        Dim hourvalue As String = "STD"   ' std
        Dim hourvaluestundenactivity As String = "H"  ' h = Stunden Leistungsart
        Dim minvalue As String = "MIN"   ' min
        totaltime.ismne = hourvalue

        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            Dim confirm As New rs09
            mys10cis.myservice.fill_rs09(confirm, mysplit)
            Dim skip As Boolean = False

            ' CONFIG_SERVICE_LSTARSELECT is a comma-separated list, and only entries starting with
            ' "-" have an effect: they skip rows whose learr equals the rest of the entry. For
            ' example, "-A,B" skips learr "A" and ignores "B". An empty value or "*" filters
            ' nothing.
            If mystar <> "" Then
                If mystar <> "*" Then
                    Dim selarray As String() = mystar.Split(","c)
                    For Each select1 In selarray
                        If select1.StartsWith("-") Then
                            If confirm.learr = select1.Substring(1) Then
                                skip = True
                            End If
                        End If
                    Next
                End If
            End If

            ' Values in "STD" or "H" are added as they are, and "MIN" values are divided by 60, so
            ' 90 MIN adds 1.5. Rows in any other unit are left out of the total.
            If Not skip Then
                Select Case confirm.ismne
                    Case hourvalue, hourvaluestundenactivity
                        totaltime.ismnw += confirm.ismnw
                    Case minvalue
                        totaltime.ismnw += (confirm.ismnw / 60)
                End Select
            End If

        Next
        ' The total is shown through ismnw's ToString, so fractional hours keep their decimals.
        mytile.indicator = totaltime.ismnw.ToString

    End Sub


    Public Sub tile_confirmations_action(mytile As tile)

        ' Opens the service list with the calendar-week interval and the part chosen in _prepare.
        mys10cis.myservice.listinterval = mytile.info1
        mys10cis.myservice.listpart = mytile.info2
        mys10cis.ic.NextScreen("menu_servicelist")
    End Sub
    Public Sub build_tile_complaints_prepare(active As Boolean)

        ' Built like the notifications tile, except the type list is complaintqmartlist with the
        ' CONFIG_DEFAULT_QMART fallback. The age setting and its "*" and empty rules are shared
        ' with notifications.
        Dim mytile As tile = NewTile("complaints")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_COMPLAINTS"))
        mytile.icon = "icons/icon_complaints.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationvkorglist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationvkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationvtweglist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationvtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.notificationspartlist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.notificationspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If

        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.complaintqmartlist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.complaintqmartlist
        Else
            simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_QMART")
        End If

        Dim age As String = mys10cis.myuser.mycisconfig.notificationmaxage
        If age = "*" Then age = "1000"
        If age = "" Then age = "36"
        Dim myDate As Date
        Dim strDate As String

        myDate = Date.Today
        myDate = myDate.AddMonths(CInt(age) * -1)
        strDate = myDate.ToString("yyyyMMdd")
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = strDate

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"   ' any status


        ic.RfcRequest("CIS.COMPLAINTS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "tile_complaints")

    End Sub

    Public Sub build_tile_complaints_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"

        Dim openanz As Integer = 0

        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_COMPLAINTS"))

        ' Uses the same counting rule as notifications: rows with "X" in column 17, so each row
        ' needs at least 18 fields.
        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            Dim mystat As String = mysplit(17).Trim
            If mystat.ToUpper = "X" Then
                openanz += 1
            End If
        Next

        mytile.info1 = current_kunnr
        mytile.indicator = openanz.ToString
    End Sub

    Public Sub tile_complaints_action(mytile As tile)

        ' Opens the same monitor screen as the notifications tile, after switching to the stored
        ' customer.
        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        mys10cis.ic.NextScreen("menu_monitor")
    End Sub


    ''' <summary>
    ''' offene Anfragen für Kunde Anzahl
    ''' </summary>
    ''' <param name="active"></param>
    Public Sub build_tile_inquiries_prepare(active As Boolean)

        ' Uses the same five-input layout as the orders tile, with the inquiry lists from the user
        ' config.
        Dim mytile As tile = NewTile("inquiries")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_INQUIRIES"))
        mytile.icon = "icons/icon_anfrage.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim mycisconfig As user = mys10cis.myuser
        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.inquiryvkorglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.inquiryvkorglist
        Else
            simplestring.content = dictionary.GetItem("VKORG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.inquiryvtweglist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.inquiryvtweglist
        Else
            simplestring.content = dictionary.GetItem("VTWEG")
        End If
        simplestring = mytile.rfc_input.AddNew
        If mycisconfig.mycisconfig.inquiryspartlist <> "" Then
            simplestring.content = mycisconfig.mycisconfig.inquiryspartlist
        Else
            simplestring.content = dictionary.GetItem("SPART")
        End If
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mycisconfig.mycisconfig.inquiryauartlist
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"

        ic.RfcRequest("CIS.OPEN_INQUIRIES_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "open_inquiries")

    End Sub

    Public Sub build_tile_inquiries_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_INQUIRIES"))

        For Each simplestring As simplestring In mytile.rfc_output
            mytile.indicator = simplestring.content.Trim
        Next

        mytile.info1 = current_kunnr

    End Sub

    Public Sub tile_inquiries_action(mytile As tile)

        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        ' Presets the inquiries screen to open documents from any creator and any pernr.
        mys10cis.inquiries_years = "open"
        mys10cis.inquiries_ernam = "*"
        mys10cis.inquiries_pernr = "*"

        mys10cis.ic.NextScreen("menu_inquiries")
    End Sub

    Public Sub build_tile_invoice_prepare(active As Boolean)

        'faelliges Rechnung abrufen (nur Bukrs, offene posten, ohne Planzeilen UMSKZ) FM RS_FAKT_AUSGABE_XML
        '        IT_BUKRS
        '        IT_KUNNR
        '        IT_UMSKZ
        '(ET_FAKT_AUSGABE_XML)

        Dim mytile As tile = NewTile("invoice")

        ' The three inputs below are positional: "*" for the customer, the company code list
        ' (openitembukrslist, or BUKRS from the dictionary when empty), and openitemumskzlist,
        ' which has no fallback.
        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_INVOICE"))
        mytile.icon = "icons/icon_faktura.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring

        '(ET_FAKT_AUSGABE_XML)
        '        sapkna1-kunnr
        '        sapkna1-name1
        '        kuvakrd-kkber
        '        kuvakrd-knklm
        '        anz_offen
        '        bin_offen
        '        anz_ue30
        '        bin_ue30
        '        anz_ue60
        '        bin_ue60
        '        anz_ue90
        '        bin_ue90
        '        anz_ue120
        '        bin_ue120
        '        anz_ue150
        '        bin_ue150
        '        anz_ue180
        '        bin_ue180

        'IT_KUNNR
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "*"
        'IT_BUKRS
        simplestring = mytile.rfc_input.AddNew
        If mys10cis.myuser.mycisconfig.openitembukrslist <> "" Then
            simplestring.content = mys10cis.myuser.mycisconfig.openitembukrslist
        Else
            simplestring.content = dictionary.GetItem("BUKRS")
        End If
        'IT_UMSKZ
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mys10cis.myuser.mycisconfig.openitemumskzlist

        ic.RfcRequest("CIS.DUE_ITEMS_COUNT", "S", mytile.rfc_input, mytile.rfc_output, True, "due_items")

    End Sub

    Public Sub build_tile_invoice_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        Dim counter_line As Integer = 0
        Dim faellig_value As String = "0"
        Dim faellig_value_waers As String = "0"

        For Each simplestring As simplestring In mytile.rfc_output
            counter_line += 1
            ' 1. Zeile gelesen: Anzahl Rechnungen
            If counter_line = 1 Then
                ' Only the first two answer rows are read. The first holds the number of due
                ' invoices and becomes the indicator; the second holds the amount. Any further
                ' rows are counted but ignored.
                faellig_value = simplestring.content.Trim
            End If
            ' 2. Zeile gelesen: Auswertung Liste
            If counter_line = 2 Then
                faellig_value_waers = simplestring.content.Trim
            End If
        Next
        mytile.indicator = (faellig_value)

        ' The bottom text is set only when the first value is above zero; it shows the amount from
        ' the second row followed by CONFIG_DEFAULT_WAERS. Otherwise the bottom text stays empty.
        If faellig_value > 0 Then
            mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_INVOICE")) + ": " + faellig_value_waers + " " + dictionary.GetItem("CONFIG_DEFAULT_WAERS")
        Else

        End If

        mytile.info1 = current_kunnr

    End Sub


    Public Sub tile_invoice_action(mytile As tile)

        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        ' Presets the open items screen to selection "0" with an empty kunnr_faktura.
        mys10cis.openitems_selection = "0"  ' nur cockpit
        mys10cis.kunnr_faktura = ""  ' alle kunden
        mys10cis.ic.NextScreen("menu_faktura")
    End Sub

    Public Sub build_tile_expenses_prepare(active As Boolean)

        Dim mytile As tile = NewTile("expenses")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_EXPENSES"))
        mytile.icon = "icons/icon_spesen.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        ' The expense document is initialised and its sums built at prepare time; _final only
        ' reads them, and no backend request is queued for this tile.
        mys10cis.myspesenbeleg.initialize()
        mys10cis.myspesenbeleg.build_sums()

    End Sub

    Public Sub build_tile_expenses_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"

        Dim zeilenzaehler As Integer = 0
        Dim zeilenzaehler_activ As Integer = 0
        Dim myspesenbeleg_summe_anzeige As String = "0"

        ' Year and week come from the expense document, and only the week appears in the bottom
        ' text.
        Dim tile_year As Integer = mys10cis.myspesenbeleg.spesen_year
        Dim tile_week As Integer = mys10cis.myspesenbeleg.spesen_kw

        For Each bspesenzeile As spesenzeile In mys10cis.myspesenbeleg.allspesen

            Dim myspesen_array As spesen() = {bspesenzeile.spesenbeleg_1, bspesenzeile.spesenbeleg_2, bspesenzeile.spesenbeleg_3, bspesenzeile.spesenbeleg_4, bspesenzeile.spesenbeleg_5, bspesenzeile.spesenbeleg_6, bspesenzeile.spesenbeleg_7}
            ' The row with rtype "90" holds the total, which is formatted for display. Every other
            ' row adds one for each of its seven spesenbeleg entries with an amount or kilometres
            ' above zero, so a row with two filled entries adds 2.
            If bspesenzeile.rtype = "90" Then
                myspesenbeleg_summe_anzeige = decformat(bspesenzeile.spesenbeleg_summe)

            Else

                For Each single_spesen As spesen In myspesen_array
                    If single_spesen.betrg > 0 OrElse single_spesen.kmval > 0 Then
                        zeilenzaehler_activ += 1
                    End If
                Next
            End If

        Next
        mytile.indicator = zeilenzaehler_activ.ToString

        ' With no filled entries the bottom text reports that none exist instead of a sum; both
        ' variants end with the calendar-week text and week number.
        If zeilenzaehler_activ > 0 Then
            mytile.bottomtext = HttpUtility.HtmlEncode(myspesenbeleg_summe_anzeige + " " + dictionary.GetItem("CONFIG_DEFAULT_WAERS") + " " + ic.MessageText("TILE_TEXT_FORTEXT") + " " + ic.MessageText("TILE_TEXT_CALENDARWEEK") + tile_week.ToString)
        Else
            mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_NOEXPENSES") + " " + ic.MessageText("TILE_TEXT_FORTEXT") + " " + ic.MessageText("TILE_TEXT_CALENDARWEEK") + tile_week.ToString)
        End If

    End Sub


    Public Sub tile_expenses_action(mytile As tile)

        mys10cis.ic.NextScreen("menu_spesen")
    End Sub
    Public Sub build_tile_serviceorder_prepare(active As Boolean)

        ' Sends eight positional inputs. The second is the first /GUIXT dictionary entry prefixed
        ' with "="; the seventh is current_kunnr as it stood before this build reassigned it.
        ' info1 also keeps that value.
        Dim mytile As tile = NewTile("serviceorder")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_serviceorder"))
        mytile.icon = "icons/icon_serviceorder.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        '            aufnr
        '               vornr
        '               kunnr
        '               name1
        '               fecod
        '               herst
        '               modell
        '               eartx
        '               baureihe
        '               pmsgar

        Dim mycisconfig As user = mys10cis.myuser
        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_SERVICE_AUARTLIST2")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = "=" + dictionary.GetItem("/GUIXT/SIS001")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_SERVICE_WERKSLIST")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_SERVICE_SYSSTATLIST")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_SERVICE_APPSTATLIST")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = current_kunnr

        ' saplanguage converts the configured CONFIG_SERVICE_STATLANGUAGE value before it goes out
        ' as the last input.
        Dim languagekey As String = saplanguage(dictionary.GetItem("CONFIG_SERVICE_STATLANGUAGE"))
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = languagekey

        mytile.info1 = current_kunnr
        ic.RfcRequest("CIS.MYNEXTSERVICE", "S", mytile.rfc_input, mytile.rfc_output, True, "mynextservice")

    End Sub


    Public Sub build_tile_serviceorder_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        ' The double width applies whenever the tile is active, even when it reports that no
        ' service exists.
        mytile.size = "2x1"

        If mytile.rfc_output.Count = 0 Then
            mytile.indicator = "0"
            mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_TEXT_NOSERVICE"))
        Else
            Dim simplestring As simplestring
            ' Only the first row with a non-empty customer in column 2 is used. Rows without one
            ' are skipped, and Exit For ends the loop once a row has been shown.
            For Each simplestring In mytile.rfc_output
                Dim mysplit As String() = simplestring.content.Split(vbTab)
                Dim auftragsnummer As String = mysplit(0).Trim
                Dim vorgangsnummer As String = mysplit(1).Trim
                Dim mykunnr As String = mysplit(2).Trim
                If mykunnr <> "" Then
                    ' Overwrites current_kunnr and current_name1, which tiles finalised later
                    ' store in their info1. set_new_kunnr also makes this customer mys10cis.kunnr.
                    current_kunnr = mysplit(2).Trim
                    current_name1 = mysplit(3).Trim
                    Dim mydatum As Date = parseDate(mysplit(4).Trim)
                    Dim myzeit As String = parseTime(mysplit(5).Trim)
                    Dim mypmsgar As String = mysplit(6).Trim
                    Dim kurzuhrzeit As String = myzeit.Substring(0, 5) + "h"
                    ' If the customer cannot be read, the method ends before indicator and bottom
                    ' text are filled from this row.
                    If Not set_new_kunnr(current_kunnr) Then
                        Exit Sub
                    End If
                    mytile.info1 = mydatum.ToString("yyyy-MM-dd")
                    If mydatum = Date.Today Then
                        Dim bottom_text = ic.MessageText("TILE_TEXT_TODAY")
                        mytile.indicator = bottom_text & " " & kurzuhrzeit
                    Else
                        If mydatum = Date.Today.AddDays(1) Then
                            Dim bottom_text = ic.MessageText("TILE_TEXT_TOMORROW")
                            mytile.indicator = bottom_text & " " & kurzuhrzeit
                        Else
                            If mydatum >= Date.Today AndAlso mydatum <= Date.Today.AddDays(7) Then
                                mytile.indicator = mys10cis.DayName(mydatum) & " " & kurzuhrzeit
                            Else
                                mytile.indicator = DateOutput(mydatum) & " " & kurzuhrzeit
                            End If
                        End If
                    End If

                    ' The bottom text is column 6 followed by the customer name, separated by a
                    ' comma.
                    mytile.bottomtext = HttpUtility.HtmlEncode(mypmsgar & ", " & current_name1)
                    Exit For
                End If
            Next
        End If
    End Sub

    Public Sub tile_serviceorder_action(mytile As tile)
        mys10cis.myservice.opsinterval = "AC"  '' Aktueller Tag // opsinterval
        ' Operations are refreshed after the interval is set and before the screen opens, so the
        ' screen shows data for that interval.
        mys10cis.myservice.refresh_operations()

        mys10cis.ic.NextScreen("menu_serviceorder")
    End Sub

    Public Sub build_tile_reports_prepare(active As Boolean)

        Dim mytile As tile = NewTile("reports")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_REPORTS"))
        mytile.icon = "icons/icon_reports.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Counts report definitions by asking for numbers 0, 1, 2 and so on until
    ''' AddonGetReportDefinition returns False. If numbers 0 to 2 exist, the indicator is "3"; a
    ''' missing number ends the count there.
    ''' </summary>
    Public Sub build_tile_reports_final(mytile As tile)

        If mytile.active <> "X" Then Exit Sub

        mytile.indicator = "0"
        Dim reportnumber As Integer = 0
        Dim dstfilename As String = ""
        Dim description As String = ""

        While AddonGetReportDefinition(reportnumber, dstfilename, description)
            reportnumber += 1
        End While

        mytile.indicator = reportnumber.ToString
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_REPORTS"))
        mytile.info1 = current_kunnr

    End Sub


    Public Sub tile_reports_action(mytile As tile)

        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If

        mys10cis.ic.NextScreen("menu_reports")
    End Sub

    Public Sub build_tile_logout_prepare(active As Boolean)

        ' SET_CURRENT_KUNNR is queued with mys10cis.kunnr before the active check, so
        ' build_tile_logout_final can read current_kunnr and current_name1 from the answer even
        ' when the tile is hidden.
        Dim mytile As tile = NewTile("logout")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_LOGOUT"))
        mytile.icon = "icons/icon_logout.png"

        Dim simplestring As simplestring
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = mys10cis.kunnr
        ic.RfcRequest("CIS.SET_CURRENT_KUNNR", "S", mytile.rfc_input, mytile.rfc_output, True, "current_kunnr")

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

    End Sub

    Public Sub build_tile_logout_final(mytile As tile)

        ' These rows are processed before the active check. With several rows the last one wins;
        ' with none, current_kunnr keeps the value set in build_mytiles.
        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            current_kunnr = mysplit(0).Trim
            current_name1 = mysplit(1).Trim
        Next

        If mytile.active <> "X" Then Exit Sub

        ' The cross character is HTML-encoded like every other tile text.
        mytile.indicator = HttpUtility.HtmlEncode("✘")

        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_BOTTOMTEXT_LOGOUT"))

    End Sub

    Public Sub tile_logout_action(mytile As tile)
        ic.Session.Logoff()
    End Sub

    Public Sub build_tile_addon(active As Boolean, layoutpart As String)

        ' All addon tiles share tabname "addon" and are told apart by layout part;
        ' tile_addon_action builds the action name from that part.
        Dim mytile As tile = NewTile("addon", layoutpart)

        mytile.addon = True

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        ' Passes the tile's properties to MyTilesAddon as a dictionary, together with "Tile" plus
        ' the layout part, cn and current_kunnr. When it returns True the changed values are
        ' copied back onto the tile; otherwise the tile is hidden.
        Dim a As New Dictionary(Of String, String)
        TileToAttributes(mytile, a)
        mytile.addon = MyTilesAddon("Tile" & layoutpart, cn, current_kunnr, a)
        If mytile.addon Then
            AttributesToTile(a, mytile)
        Else
            mytile.active = ""
        End If

    End Sub

    Public Sub tile_addon_action(mytile As tile)
        ' The action name is "TileAction" plus the layout part, for example "TileActionaddon3".
        ' info1 to info3 carry whatever values the addon wrote into them.
        MyTilesAddonAction("TileAction" & mytile.layoutpart, cn, current_kunnr, mytile.info1, mytile.info2, mytile.info3)
    End Sub


    Public Sub build_tile_configuration_prepare(active As Boolean)

        Dim mytile As tile = NewTile("configuration")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CONFIGURATION"))
        mytile.icon = "icons/icon_configuration.png"
        ' Indicator and bottom text are filled before the active check, so a hidden tile carries
        ' them too. _final has nothing left to do.
        mytile.indicator = mys10cis.myuser.usergroup.ToUpper
        mytile.bottomtext = ic.MessageText("TILE_BOTTOMTEXT_CONFIGURATION")

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If


    End Sub

    Public Sub build_tile_configuration_final(mytile As tile)
        'hier nichts mehr zu tun
    End Sub

    Public Sub tile_configuration_action(mytile As tile)
        mys10cis.ic.NextScreen("menu_administration")
    End Sub

    Public Sub build_tile_ticketusers_prepare(active As Boolean)

        Dim mytile As tile = NewTile("ticketusers")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_TICKETUSERS"))
        mytile.icon = "icons/icon_useradministration.png"
        ' The indicator is the number of ticket users, and the bottom text includes the licence
        ' limit from LicenseMaxUsers.
        mytile.indicator = mys10cis.myuser.ticketusers.Count.ToString
        mytile.bottomtext = ic.MessageText("TILE_BOTTOMTEXT_TICKETUSERS") + " " + ic.LicenseMaxUsers.ToString + " " + ic.MessageText("TILE_TITLE_TICKETUSERS")


        If Not active Then
            mytile.active = ""
            Exit Sub
        End If


    End Sub

    Public Sub build_tile_ticketusers_final(mytile As tile)
        'hier nichts mehr zu tun
    End Sub

    Public Sub tile_ticketusers_action(mytile As tile)
        mys10cis.ic.NextScreen("menu_ticketusers")
    End Sub

    Public Sub build_tile_clists_prepare(active As Boolean)

        Dim mytile As tile = NewTile("clists")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CLISTS"))
        mytile.icon = "icons/icon_clist.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        mys10cis.myclistadmin.build_clists_prepare(mytile.rfc_input, mytile.rfc_output)

    End Sub

    Public Sub build_tile_clists_final(mytile As tile)
        ' Runs whatever flag the tile got in _prepare and sets active itself: the admin tile shows
        ' only for admins whose layout enables "clists".
        mys10cis.myclistadmin.build_clists_final(mytile.rfc_input, mytile.rfc_output)
        Dim myactivclist As String = ""

        ' "*" means no single list is chosen, the value tile_suche_action sets. A list id with no
        ' matching clist leaves the bottom text empty.
        If mys10cis.mycustomers_clist = "*" Then
            myactivclist = ic.MessageText("TILE_BOTTOMTEXT_CLISTS_ALL")
        Else
            For Each mycl As clist In mys10cis.myclistadmin.clists
                If mycl.id = mys10cis.mycustomers_clist Then
                    myactivclist = ic.MessageText("TILE_BOTTOMTEXT_CLISTS") & ": " & mycl.title
                    Exit For
                End If
            Next
        End If

        mytile.bottomtext = HttpUtility.HtmlEncode(myactivclist)

        mytile.indicator = mys10cis.myclistadmin.clists.Count.ToString

        If is_admin() AndAlso mys10cis.check_layout_part("tiles", "clists") Then
            mytile.active = "X"  ' admin-tile der clists
        Else
            mytile.active = ""
        End If

        ' weitere tiles für einzelne clists (filtered von diesem tile --> dropdown nextcapabilities)
        Dim performsapbackend As Boolean = False
        ' One extra tile is created for each list that is active, marked for a tile, and enabled
        ' under layout part "cl." plus its lower-cased id. For example, list "ABC" needs layout
        ' part "cl.abc".
        For Each clist As clist In mys10cis.myclistadmin.clists
            Dim layoutpart As String = "cl." + clist.id.ToLower
            If clist.active = "X" AndAlso clist.tileactive = "X" AndAlso mys10cis.check_layout_part("tiles", layoutpart) Then
                ' plus weitere tiles

                Dim singleclisttile As tile = NewTile("singleclist", layoutpart)
                singleclisttile.title = HttpUtility.HtmlEncode(clist.title)
                singleclisttile.icon = "icons/icon_clist.png"
                singleclisttile.info1 = clist.id

                ' wenn der clist dropdown einschränkung auf diesen clist enthält und TILE_ModifySearchDropdown Backend vorhanden ist,
                ' soll nicht indicator gefeuert werden, sondern nur die TILE_ModifySearchDropdownFields Funktion (positive Liste)
                Dim dropdownfilter_requires As Boolean = False
                ' dropdown_clist is a "|"-separated list. The extra tile is shown and counted only
                ' when some entry contains "->" followed by this list's id; otherwise it stays
                ' hidden.
                Dim arr() As String = mys10cis.dropdown_clist.Split("|"c)
                For Each tf As String In arr
                    If tf.Contains("->" + clist.id) Then
                        dropdownfilter_requires = True
                        Exit For
                    End If
                Next

                If dropdownfilter_requires Then
                    singleclisttile.active = "X"
                    performsapbackend = True
                    ' Clearing both collections first means the tile carries only this count
                    ' request and its answer.
                    singleclisttile.rfc_input.Clear()
                    singleclisttile.rfc_output.Clear()
                    Dim entry As simplestring = singleclisttile.rfc_input.AddNew
                    entry.content = clist.id
                    ic.RfcRequest("CIS.CLIST_CUSTOMER_COUNT", "S", singleclisttile.rfc_input, singleclisttile.rfc_output, True)
                Else
                    singleclisttile.active = ""
                End If

            End If
        Next
        ' The main execution in build_mytiles has already run when this method is called, so these
        ' count requests need their own execute call. It is made once after the loop, and only
        ' when at least one request was queued.
        If performsapbackend Then
            ic.RfcExecuteDeferredCalls(rfcmessages)
        End If

    End Sub

    Public Sub tile_clists_action(mytile As tile)
        mys10cis.ic.NextScreen("menu_clists")
    End Sub

    Public Sub build_tile_singleclist_final(mytile As tile)
        If mytile.active <> "X" Then Exit Sub
        Dim mycount As Decimal = 0
        For Each simplestring As simplestring In mytile.rfc_output
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            ' Only the first column of the first row is read. A value of -1 switches to counting
            ' the list's customers locally.
            mycount = decparse(mysplit(0).Trim)
            Exit For
        Next

        If mycount = -1 Then
            ' kein tabellenbackend auswertbar, trotzdem counter rechnen
            Dim salesarea_active As Boolean = False
            Dim classification_active As Boolean = False
            ' Selektierbare Kunden aus Liste
            Dim clistkunnr As List(Of String) = mys10cis.myclistadmin.read_clist(mytile.info1, classification_active)
            ' read_clist returns the customer numbers of the list named in info1, and their count
            ' becomes the indicator.
            mycount = clistkunnr.Count
        End If

        mytile.indicator = mycount.ToString

        ' The list id is passed as the message parameter.
        mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_SINGLECLIST", mytile.info1))
    End Sub

    Public Sub tile_singleclist_action(mytile As tile)
        ' Sets the search to this list's id, where tile_suche_action sets "*", and then opens the
        ' same search screen.
        mys10cis.mycustomers_clist = mytile.info1
        mys10cis.mycustomers_select_clist()
        mys10cis.ic.NextScreen("menu_suche")
    End Sub

    Public Sub build_tile_sessions_prepare(active As Boolean)

        Dim mytile As tile = NewTile("sessions")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_SESSIONS"))
        mytile.icon = "icons/icon_sessions.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        ' Session information is loaded for the session's system id, and the indicator is the
        ' number of entries loaded.
        mys10cis.sessions.SystemSessionInfo(ic.Session.SystemID)
        mytile.indicator = mys10cis.sessions.Count.ToString
        mytile.bottomtext = ic.MessageText("TILE_BOTTOMTEXT_SESSIONS")

    End Sub

    Public Sub build_tile_sessions_final(mytile As tile)

    End Sub

    Public Sub tile_sessions_action(mytile As tile)
        mys10cis.ic.NextScreen("menu_sessions")
    End Sub

    Public Sub build_tile_calendar_prepare(active As Boolean)

        ' Sends five inputs: MYBPNUM, the CRM_AG, CRM_AP and CRM_ZM dictionary values, and
        ' current_kunnr from before this build's reassignment.
        Dim mytile As tile = NewTile("calendar", "nextvisit")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_NEXTVISIT"))
        mytile.icon = "icons/icon_calendar.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("MYBPNUM")
        Dim myAG As String = dictionary.GetItem("CRM_AG")
        Dim myAP As String = dictionary.GetItem("CRM_AP")
        Dim myZM As String = dictionary.GetItem("CRM_ZM")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myAG

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myAP

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myZM

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = current_kunnr
        ic.RfcRequest("CIS.MYNEXTVISIT", "S", mytile.rfc_input, mytile.rfc_output, True, "mynextvisit")
    End Sub

    Public Sub build_tile_calendar_final(mytile As tile)

        ' This method has no active check; it sets the double width and fills the texts from
        ' whatever rows rfc_output holds.
        mytile.size = "2x1"

        If mytile.rfc_output.Count = 0 Then
            mytile.indicator = "0"
            ' With no visit, info1 becomes today, so a click opens today's agenda.
            mytile.info1 = Date.Today.ToString("yyyy-MM-dd")
            mytile.bottomtext = HttpUtility.HtmlEncode(ic.MessageText("TILE_TEXT_NOVISIT"))
        Else

            Dim simplestring As simplestring
            For Each simplestring In mytile.rfc_output
                Dim mysplit As String() = simplestring.content.Split(vbTab)
                Dim besuchsnummer As String = mysplit(0).Trim
                Dim kunnr As String = mysplit(1).Trim
                ' current_kunnr comes from column 2, while column 1 is read into a separate
                ' variable. Later tiles in the loop store this customer.
                current_kunnr = mysplit(2).Trim
                current_name1 = mysplit(3).Trim
                Dim mydatum As Date = parseDate(mysplit(4).Trim)
                Dim myzeit As String = parseTime(mysplit(5).Trim)
                Dim timetil As String = parseTime(mysplit(6).Trim)
                Dim besuchszweck As String = mysplit(7).Trim
                Dim kurzuhrzeit As String = myzeit.Substring(0, 5) + "h"
                ' An unreadable customer ends the method before info1 and the texts are set from
                ' this row.
                If Not set_new_kunnr(current_kunnr) Then
                    Exit Sub
                End If
                mytile.info1 = mydatum.ToString("yyyy-MM-dd")
                ' The formatted date is kept as a prefix for the bottom text. When the visit is
                ' more than a week away, the date moves into the indicator and the prefix is
                ' blanked, so it never appears twice. A visit tomorrow shows the tomorrow text
                ' plus time, and the bottom text begins with the date.
                Dim indicatorÖuputput_Datum As String
                indicatorÖuputput_Datum = DateOutput(mydatum) + " "
                If mydatum = Date.Today Then
                    Dim bottom_text As String = ic.MessageText("TILE_TEXT_TODAY")
                    mytile.indicator = bottom_text & " " & kurzuhrzeit
                Else
                    If mydatum = Date.Today.AddDays(1) Then
                        Dim bottom_text As String = ic.MessageText("TILE_TEXT_TOMORROW")
                        mytile.indicator = bottom_text & " " & kurzuhrzeit
                    Else
                        If mydatum >= Date.Today AndAlso mydatum <= Date.Today.AddDays(7) Then
                            mytile.indicator = mys10cis.DayName(mydatum) & " " & kurzuhrzeit
                        Else
                            mytile.indicator = indicatorÖuputput_Datum + kurzuhrzeit
                            indicatorÖuputput_Datum = ""
                        End If
                    End If
                End If

                mytile.bottomtext = HttpUtility.HtmlEncode(indicatorÖuputput_Datum & besuchszweck & ", " & current_name1)
                ' Only the first row is shown; Exit For leaves the loop after one pass.
                Exit For
            Next

        End If

    End Sub

    Public Sub tile_calendar_action(mytile As tile)
        ' The range start, range end and view all use the yyyy-MM-dd date from info1, which opens
        ' a one-day agenda for that date.
        mys10cis.myvisitscalendar_fromdate = mytile.info1
        mys10cis.myvisitscalendar_todate = mytile.info1
        mys10cis.myvisitscalendar_view = "agendaDay|" & mytile.info1 & "|" & mytile.info1
        mys10cis.ic.NextScreen("menu_calendar")
    End Sub

    Public Sub build_tile_contact_prepare(active As Boolean)

        Dim mytile As tile = NewTile("contact")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_CONTACT"))
        mytile.icon = "icons/icon_contact.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        Dim simplestring As simplestring

        ' Sends the same first four inputs as the calendar tile, but no customer number.
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = dictionary.GetItem("MYBPNUM")
        Dim myAG As String = dictionary.GetItem("CRM_AG")
        Dim myAP As String = dictionary.GetItem("CRM_AP")
        Dim myZM As String = dictionary.GetItem("CRM_ZM")

        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myAG
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myAP
        simplestring = mytile.rfc_input.AddNew
        simplestring.content = myZM
        ic.RfcRequest("CIS.MYNEXTCONTACT", "S", mytile.rfc_input, mytile.rfc_output, True, "mycontact")

    End Sub

    Public Sub build_tile_contact_final(mytile As tile)

        Dim rowcount As Integer = 0
        Dim allcontacts As String = ""
        Dim allcompletenames As String = ""
        For Each simplestring As simplestring In mytile.rfc_output
            rowcount = rowcount + 1
            Dim mysplit As String() = simplestring.content.Split(vbTab)
            Dim mycontact As String = mysplit(0).Trim
            Dim myvorname As String = mysplit(1).Trim
            Dim mynachname As String = mysplit(2).Trim
            ' info2 keeps the contact id of the first row only, and tile_contact_action passes it
            ' on as the selected contact.
            If mytile.info2 = "" Then   ' den ersten, spätersten kontakt enthalten
                mytile.info2 = mycontact
            End If
            If allcontacts <> "" Then   ' add delimiter
                allcontacts += ", "
                allcompletenames += ", "
            End If
            allcontacts += myvorname + " " + mynachname

            ' The short form is the first initial, a period, a space and the last name; it is just
            ' the last name when the first name is empty.
            If myvorname = "" Then
                allcompletenames += mynachname
            Else
                allcompletenames += myvorname.Substring(0, 1) + ". " + mynachname
            End If
        Next

        mytile.info1 = current_kunnr
        mytile.indicator = rowcount.ToString
        ' With more than one contact the short forms are shown; with one contact, the full name.
        ' With no rows the bottom text is empty and the indicator "0".
        If rowcount > 1 Then  ' mehr als einer zu diesem kunden
            mytile.bottomtext = HttpUtility.HtmlEncode(allcompletenames)
        Else
            mytile.bottomtext = HttpUtility.HtmlEncode(allcontacts)
        End If

    End Sub

    Public Sub tile_contact_action(mytile As tile)
        If Not set_new_kunnr(mytile.info1) Then
            Exit Sub
        End If
        mys10cis.selected_contact_id = mytile.info2
        mys10cis.ic.NextScreen("menu_monitor")
    End Sub

    Public Sub build_tile_monitor_prepare(active As Boolean)

        Dim mytile As tile = NewTile("monitor", "nextcustomer")
        If Not active Then
            mytile.active = ""
            Exit Sub
        End If


        ' Prepares the revenue mini diagram with "*" and False; the final step renders it for
        ' whichever customer is current by then.
        mys10cis.CustomerRevenueMiniDiagramPrepare(mytile.rfc_input, mytile.rfc_output, "*", False)

    End Sub

    Public Sub build_tile_monitor_final(mytile As tile)
        ' No active check here. The tile is hidden when no customer is current; otherwise title,
        ' icon and width are set here rather than in _prepare.
        If current_kunnr = "" Then
            'keine Kunden gefunden -> tile nicht anzeigen
            mytile.active = ""
            Exit Sub
        End If

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_MONITOR"))
        mytile.icon = "icons/icon_monitor.png"
        mytile.size = "2x1"
        mytile.layout = ""

        mytile.info1 = current_kunnr

        ' The tile's HTML is the rendered mini diagram for the customer in info1.
        mytile.html = mys10cis.CustomerRevenueMiniDiagramFinal(mytile.rfc_input, mytile.rfc_output, mytile.info1, False)

    End Sub

    Public Sub tile_monitor_action(mytile As tile)

        ' Sets the customer directly and reads its data immediately before the monitor opens.
        mys10cis.kunnr = mytile.info1
        mys10cis.sapkna1.read_sapdata_immediate(mytile.info1)
        mys10cis.ic.NextScreen("menu_monitor")

    End Sub

    Public Sub build_tile_settings_prepare(active As Boolean)

        Dim mytile As tile = NewTile("settings")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_SETTINGS"))
        mytile.icon = "icons/icon_settings.png"
        ' The bottom text includes the session user name and is set before the active check.
        mytile.bottomtext = ic.MessageText("TILE_BOTTOMTEXT_SETTINGS") + " " + ic.Session.User

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

    End Sub

    Public Sub build_tile_settings_final(mytile As tile)
        'hier nichts mehr zu tun

    End Sub

    Public Sub tile_settings_action(mytile As tile)

        mys10cis.ic.NextScreen("menu_settings")
    End Sub

    Public Sub build_tile_drucker_prepare(active As Boolean)

        Dim mytile As tile = NewTile("drucker", "pdf")

        mytile.title = HttpUtility.HtmlEncode(ic.MessageText("TILE_TITLE_DRUCKER"))
        mytile.icon = "icons/icon_pdf.png"

        If Not active Then
            mytile.active = ""
            Exit Sub
        End If

        ' The PDF document list is built at prepare time, and the indicator is its count.
        mys10cis.build_pdfdocuments()
        mytile.indicator = mys10cis.pdfdocuments.Count.ToString

        mytile.bottomtext = ic.MessageText("TILE_BOTTOMTEXT_DRUCKER")

    End Sub

    Public Sub build_tile_drucker_final(mytile As tile)

    End Sub


    Public Sub tile_drucker_action(mytile As tile)

        mys10cis.ic.NextScreen("menu_drucker")
    End Sub

    ''' <summary>
    ''' enable indiction and show the "current" customer from database
    ''' </summary>
    ''' <param name="newkunnr"></param>
    ''' <returns></returns>
    Public Function set_new_kunnr(newkunnr As String) As Boolean

        ' Returns False for an empty number without touching mys10cis.kunnr. If reading the
        ' customer data throws, the number is logged and False is returned, leaving mys10cis.kunnr
        ' unchanged. Only a successful read makes newkunnr the current customer.
        If newkunnr = "" Then
            Return False
        Else
            Try
                mys10cis.sapkna1.read_sapdata_immediate(newkunnr)
            Catch ex As Exception
                ic.LogEvent("Invalid customer number " & newkunnr & " during launchpad building")
                Return False

            End Try
            mys10cis.kunnr = newkunnr
            Return True
        End If

    End Function

End Class
