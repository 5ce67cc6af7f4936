' Handles setup and refresh for the menu screens of this class, plus one shared addon hook. The
' on_init_menu_* and on_enter_menu_* handlers mostly delegate to read, build or check methods
' keyed on the current customer number kunnr. Several of them call load_config_ini, which parses
' the config file, loads company, user and ticket settings, sets list and search defaults, fills
' the SAPLOGON_* dictionary entries and registers colour palettes. It is guarded by ini_loaded, so
' only the first call does any work. AddonPrintOfferEnd forwards an offer to an optional addon
' method looked up by reflection.
Imports NormeLor
Imports System.Web

Partial Public Class veltemex
    Inherits S10_veltemex

    'Public Const ChartDirectorRedistributeLicense = "YOUR-CHARTDIRECTOR-LICENSE-KEY"

    Shared Sub AddonPrintOfferEnd(p_offer As s10cisaddon.addonprintoffer)
        ' Target instance for the reflective call; it is taken from addoncis once an addon method
        ' has been found.
        Dim p_object As Object
        Dim p_method As System.Reflection.MethodInfo
        Dim p_args() As Object
        ' Holds the addon's own error when the addon method fails with an ErrorMessageException.
        Dim p_error As NormeLor.ErrorMessageException

        Dim p_addoncontrol = veltemex.mys10cis.addoncontrol

        ' An addoncontrol value of "0" switches the addon off, so no method lookup or reflection
        ' happens at all.
        If p_addoncontrol = "0" Then
            ' do nothing
            Exit Sub

        Else
            ' use addon
            p_method = AddonMethodInfo("PrintOfferEnd")
            ' An addon without a PrintOfferEnd method is tolerated: the offer is simply not
            ' forwarded.
            If p_method Is Nothing Then Exit Sub
            p_object = addoncis

            ' The offer is the only argument, so the addon method must take exactly one parameter
            ' of a compatible type, or Invoke throws.
            p_args = {p_offer}
            Try
                p_method.Invoke(p_object, p_args)
            Catch ex As Exception
                ' MethodInfo.Invoke wraps any exception thrown inside the target in a
                ' TargetInvocationException, so the addon's real exception is the InnerException.
                p_error = TryCast(ex.InnerException, NormeLor.ErrorMessageException)
                If p_error IsNot Nothing Then
                    ' The addon's message text is HTML-encoded before it goes into the markup, so
                    ' characters such as < or & in it are displayed as text rather than parsed as
                    ' HTML.
                    UserSession.ic.InfoMessageInt("<br>" & _
                                                  "<div style='font-size:12pt; font-weight:normal;'>" & _
                                                  HttpUtility.HtmlEncode(p_error.msgtext) & _
                                                  "</div>" & _
                                                  "<br>", "")
                    ' A handled addon error ends the hook quietly after the user has seen the
                    ' message.
                    Exit Sub

                Else
                    ' Any other failure, including a lookup or argument mismatch, is passed on to
                    ' the caller.
                    Throw ex

                End If
            End Try
        End If
    End Sub

    Public Sub on_init_menu_settings()
        ' Records a fixed version string when the settings menu is initialised.
        cisversion = "2024.10.30"
    End Sub

    Public Sub on_init_menu_sessions()
        ' Loads the session list for the current session's SystemID and then orders it by user.
        sessions.SystemSessionInfo(ic.Session().SystemID)
        sessions.Sort("user")
    End Sub

    Public Sub load_config_ini()
        ' Parses the config file and seeds all list, search and connection defaults for this
        ' instance. Only the first call does any work, because later calls return at the
        ' ini_loaded check.
        Dim p_key As String
        Dim p_value As String
        Dim p_text As String
        Dim p_ix1 As Integer

        ' load ini file only once
        If ini_loaded Then Exit Sub

        ' Stores this instance in the shared mys10cis reference, which AddonPrintOfferEnd and the
        ' myvisits default below read.
        mys10cis = Me

        p_text = myuser.mycisconfig.configpath
        ' Each line is split at its first space into a key and a value. For example "SapConnect
        ' host1" gives key "sapconnect" and value "host1". Lines without a space, or with a
        ' leading space (index 0), are skipped, and unknown keys are ignored.
        For Each p_line In System.IO.File.ReadAllLines(p_text)
            p_ix1 = p_line.IndexOf(" ")
            ' If a key appears on more than one line, the last line wins, except for
            ' administrators, where the entries accumulate.
            If p_ix1 > 0 Then
                p_key = p_line.Substring(0, p_ix1).Trim.ToLower
                p_value = p_line.Substring(p_ix1 + 1).Trim

                Select Case p_key
                    Case "reportcond"
                        reportcond_default = p_value
                    Case "sapconnect"
                        sapconnect = p_value
                    Case "sapconnectclient"
                        sapconnectclient = p_value
                    Case "sapconnectuser"
                        sapconnectuser = p_value
                    Case "sapconnectpassword"
                        ' A value with the ENCRYPTED prefix has its first nine characters, the
                        ' prefix length, removed. The rest is passed to Decrypt together with a
                        ' key built from "s10" padded to eight characters. Any other value is used
                        ' as the plain password.
                        If p_value.StartsWith("ENCRYPTED") Then
                            Dim p_key2 As String
                            p_key2 = "s10"
                            p_key2 = p_key2.PadRight(8, Microsoft.VisualBasic.Chr(88))
                            p_value = p_value.Substring(9)
                            sapconnectpassword = Decrypt(p_value, p_key2)

                        Else
                            sapconnectpassword = p_value

                        End If


                    Case "administrators"
                        Dim p_users() As String
                        ' Splits the value into user names; blank entries are skipped, and every
                        ' other trimmed name is appended as a new administrator without a
                        ' duplicate check.
                        p_users = p_value.Split(Chr(44))
                        For Each p_user In p_users
                            If p_user.Trim = "" Then Continue For
                            Dim p_cisuser As cisuser
                            p_cisuser = DirectCast(myuser.administrators.AddNew, cisuser)
                            p_cisuser.username = p_user.Trim
                        Next

                End Select
            End If
        Next

        'read companydata.s10 after administrator has been user
        load_companydata()

        'set user for tickets
        myuser.username = ic.Session().User
        ' The session user must be assigned before user settings are loaded and the sales-area
        ' mapping runs, since both follow this username.
        myuser.load_usersettings()
        myuser.map_vkorg_vtweg_spart()

        'check configuration for tickets feature
        load_ticketsettings()
        ' Ticket settings are loaded before the ticket backup step runs.
        ticket_doBackup()

        ' Fixed list defaults for the overview tabs; the drucker menu later copies several of them
        ' into its pdf_* fields.
        openitems_selection = 30
        materials_years = 1
        materials_count = 10
        materials_sort = "netwr-"
        orders_years = "-30"
        orders_sort = "erdat-"
        inquiries_years = "open3"
        inquiries_sort = "erdat-"
        offers_years = "open3"
        offers_sort = "erdat-"

        openitems2_sort = "duedate"
        contacts_sort = "lastname,firstname"
        allviqmel_sort = "qmdat"
        iwviqmel_sort = "qmdat,isopen-"
        agreements_sort = "knuma"
        contracts_sort = "vbeln"
        equipments_sort = "datab"
        consignments_sort = "maktx"
        campaigns_sort = "vondt-"
        campaigncustomerlist_sort = "name1"
        mydebitors_sort = "kunnr"

        ' Customer search defaults come from the user's config; empty deletion and block
        ' selections fall back to "*".
        sapkna1_search.loevm_selection = myuser.mycisconfig.customersearch_loevm_default
        If sapkna1_search.loevm_selection = "" Then sapkna1_search.loevm_selection = "*"
        sapkna1_search.lifsd_selection = myuser.mycisconfig.customersearch_lifsd_default
        If sapkna1_search.lifsd_selection = "" Then sapkna1_search.lifsd_selection = "*"
        sapkna1_search.selcount = myuser.mycisconfig.customersearch_selcount_default
        ' Only a negative default count falls back to 100; a configured 0 is kept.
        If sapkna1_search.selcount < 0 Then sapkna1_search.selcount = 100
        sapkna1_search.country = myuser.mycisconfig.customersearch_country_default
        sapkna1_search.braco = myuser.mycisconfig.customersearch_braco_default

        visits_years = 1
        visits_pernr = "*"
        visits_parnr = "*"
        visits_ernam = "*"
        orders_ernam = "*"
        inquiries_ernam = "*"
        inquiries_pernr = "*"
        newinquiries_ernam = "*"
        newinquiries_pernr = "*"
        offers_ernam = "*"
        offers_pernr = "*"
        newoffers_ernam = "*"
        newoffers_pernr = "*"

        mycustomers_region = "*"
        mycustomers_pstlz = "*"
        mycustomers_ort01 = "*"
        mycustomers_kvgr1 = "*"
        mycustomers_kvgr2 = "*"
        mycustomers_kvgr3 = "*"
        mycustomers_kvgr4 = "*"
        mycustomers_kvgr5 = "*"
        myperformance_producttype = "*"
        mycustomers_clist = "*"
        myperformance_clist = "*"

        myvisits_filter = "w00"
        myvisits_sort = "vdate,vtime"
        ' With the all-visits option on, the visits list starts filtered on the MYBPNUM dictionary
        ' value instead of the creator.
        If myuser.mycisconfig.userselection_allvisits Then
            myvisits_pernr = veltemex.mys10cis.dictionary.GetItem("MYBPNUM")
            myvisits_ernam = "*"
        End If

        salesareas_sort = "salesareaid"

        myservice.absences_sort = "isdd,isdz"
        myservice.movements_sort = "budat-"
        myservice.reservations_sort = "rsnum,rspos"
        myservice.requisitions_sort = "banfn,bnfpo"
        myservice.requisitions_selstatus = "0"
        myservice.confirmations_learr = "*"
        myservice.reservations_matnr = "*"
        myservice.requisitions_matnr = "*"
        myservice.movements_matnr = "*"
        myservice.movements_bwart = "*"
        myservice.movements_wempf = "*"
        myservice.movements_lgort = "*"
        myservice.listinterval = "CD"
        myservice.listpart = "1"
        myservice.listpartex = "1"
        myservice.confirmations_sort = "isdd-,isdz-"
        myservice.operations_status = "*"
        myservice.operations_sort = "date1out,time1out"

        myuser.tickets_sort = "key"
        myuser.ticketusers_view_sort = "username"
        myuser.list_usergroup = "*"
        myuser.list_logoninterval = "*"

        ' Set after the defaults above, so the kunnr, logon and palette steps below still run in
        ' this first call.
        ini_loaded = True

        ' With no current customer, kunnr is restored from entry 0 of the kunnr history slot; if
        ' that is empty too, the configured demo customer is used.
        If kunnr = "" Then
            Slot.kunnr_history.FromHistory(0)
            kunnr = kunnr_history
            If kunnr = "" Then kunnr = myuser.mycisconfig.demo_default_kunnr
        End If

        ' For a session logged on with SAP credentials, the session's user, password and client
        ' replace the values from the config file, before the dictionary entries below are
        ' written.
        If ic.Session().SAPUserLogon Then
            sapconnectuser = ic.Session().User
            sapconnectpassword = ic.Session().Password
            sapconnectclient = ic.Session().SAPClient
        End If

        dictionary.Insert("SAPLOGON_CONNECTION", sapconnect)
        dictionary.Insert("SAPLOGON_CLIENT", sapconnectclient)
        dictionary.Insert("SAPLOGON_USER", sapconnectuser)
        dictionary.Insert("SAPLOGON_PASSWORD", sapconnectpassword)
        dictionary.Insert("SAPLOGON_LANGUAGE", ic.Session().Language)
        ' provide color dictionaries
        colordictionary.Add("default", New Integer() {&H5F98,
                                                      &H910000,
                                                      &HB76D4B,
                                                      &H70A05B,
                                                      &H4A9E98,
                                                      &H865D9E,
                                                      &H6AA1C,
                                                      &H7FAFCB,
                                                      &HBCBCBC})
        colordictionary.Add("bw", New Integer() {&HA0A0A0,
                                                      &HBFBFBF,
                                                      &H0,
                                                      &HE9E9E9,
                                                      &H3F3F3F,
                                                      &H555555,
                                                      &H6A6A6A,
                                                      &H7F7F7F,
                                                      &H949494,
                                                      &HAAAAAA,
                                                      &HD4D4D4,
                                                      &HFFFFFF})

        colordictionary.Add("gr", New Integer() {&H47755C,
                                                      &H910000,
                                                      &HB76D4B,
                                                      &H70A05B,
                                                      &H4A9E98,
                                                      &H865D9E,
                                                      &H6AA1C,
                                                      &H7FAFCB,
                                                      &HBCBCBC})
        colordictionary.Add("ge", New Integer() {&HC6A53D,
                                                      &H910000,
                                                      &HB76D4B,
                                                      &H70A05B,
                                                      &H4A9E98,
                                                      &H865D9E,
                                                      &H6AA1C,
                                                      &H7FAFCB,
                                                      &HBCBCBC})
        colordictionary.Add("rd", New Integer() {&H7C647C,
                                                      &H910000,
                                                      &HB76D4B,
                                                      &H70A05B,
                                                      &H4A9E98,
                                                      &H865D9E,
                                                      &H6AA1C,
                                                      &H7FAFCB,
                                                      &HBCBCBC})
        colordictionary.Add("bx", New Integer() {&H701414,
                                                      &H910000,
                                                      &HB76D4B,
                                                      &H70A05B,
                                                      &H4A9E98,
                                                      &H865D9E,
                                                      &H6AA1C,
                                                      &H7FAFCB,
                                                      &HBCBCBC})
    End Sub

    Public Sub on_init_menu_suche()
        ' Runs setup only on the first call; afterwards it returns at once.
        load_config_ini()
        tabchangecount += 1

        ' An empty mycustomers_sort marks the first visit to this tab and triggers the filter and
        ' sort defaults.
        If mycustomers_sort = "" Then
            mycustomers_filter = "all"
            mycustomers_sort = "kunnr"
        End If
        ' The rebuild flag is cleared and the read flag reset before build_mycustomers runs, so
        ' the customer list is rebuilt from scratch once per request.
        If mycustomers_rebuild Then
            mycustomers_rebuild = False
            mycustomers_read = False
            build_mycustomers()
        End If

        ' The license constant must be set before any ChartDirector chart is created on this tab.
        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

        If newinquiries_years = "" Then newinquiries_years = "open3"
        If newinquiries_sort = "" Then newinquiries_sort = "erdat-"
        If newoffers_years = "" Then newoffers_years = "open3"
        If newoffers_sort = "" Then newoffers_sort = "erdat-"
        If neworders_days = "" Then neworders_days = "0"
        If neworders_minvalue = "" Then neworders_minvalue = "500"
        If neworders_auart = "" Then neworders_auart = "*"
        If neworders_sort = "" Then neworders_sort = "erdat-"

        ' A max_display of 0 means not yet initialised. The limit is 100, or
        ' CONFIG_DEFAULT_MAXDISPLAY when that entry exists, and a resulting 0 becomes 10000000.
        ' For example, a configured 50 gives step 50 and a display window of 1 to 50.
        If mycustomers_max_display = 0 Then
            mycustomers_max_display = 100
            If dictionary.ContainsKey("CONFIG_DEFAULT_MAXDISPLAY") Then
                mycustomers_max_display = dictionary.GetItem("CONFIG_DEFAULT_MAXDISPLAY")
            End If
            If mycustomers_max_display = 0 Then mycustomers_max_display = 10000000

            mycustomers_display_step = mycustomers_max_display
            mycustomers_display_from = 1
            mycustomers_display_to = mycustomers_display_step

            myperformance_max_display = 100
            If dictionary.ContainsKey("CONFIG_DEFAULT_MAXDISPLAY") Then
                myperformance_max_display = dictionary.GetItem("CONFIG_DEFAULT_MAXDISPLAY")
            End If
            If myperformance_max_display = 0 Then myperformance_max_display = 10000000

            myperformance_display_step = myperformance_max_display
            myperformance_display_from = 1
            myperformance_display_to = myperformance_display_step

            ' The new inquiries, offers and orders lists reuse the customer list's limit and step,
            ' and their totals start at 0.
            newinquiries_max_display = mycustomers_max_display
            newinquiries_display_step = mycustomers_display_step
            newinquiries_display_from = 1
            newinquiries_display_to = newinquiries_display_step
            newinquiries_total_display = 0

            newoffers_max_display = mycustomers_max_display
            newoffers_display_step = mycustomers_display_step
            newoffers_display_from = 1
            newoffers_display_to = newoffers_display_step
            newoffers_total_display = 0

            neworders_max_display = mycustomers_max_display
            neworders_display_step = mycustomers_display_step
            neworders_display_from = 1
            neworders_display_to = neworders_display_step
            neworders_total_display = 0
        End If

        ' Runs after the paging defaults above are in place.
        myvisits_set_selected()
        newinquiries_set_selected()
        neworders_set_selected()
        newoffers_set_selected()
    End Sub
    Public Sub on_init_menu_calendar()
        Dim p_date As Date
        Dim p_end As Date

        tabchangecount += 1

        ' Only when no view has been stored yet; afterwards the user's chosen view is kept.
        If myvisitscalendar_view = "" Then
            p_date = Date.Today
            p_end = Date.Today
            ' Steps back from today to the most recent Monday; today itself counts when it is a
            ' Monday. On a Thursday it steps back three days; on a Sunday it steps back six, to
            ' the Monday before.
            Do
                If p_date.DayOfWeek = DayOfWeek.Monday Then Exit Do
                p_date = p_date.AddDays(-1)
            Loop
            ' The range ends four days after that Monday, on the Friday of the same week, so a
            ' Sunday start gives a range that ended two days before today.
            p_end = p_date.AddDays(4)
            myvisitscalendar_fromdate = p_date.ToString("yyyy-MM-dd")
            myvisitscalendar_todate = p_end.ToString("yyyy-MM-dd")
            ' The stored view combines the view name, the week start and today's date, separated
            ' by "|".
            myvisitscalendar_view = "agendaWeek|" & myvisitscalendar_fromdate & "|" & Date.Today.ToString("yyyy-MM-dd")
        End If

        calendar_check_kunnr()
    End Sub
    Public Sub on_init_menu_monitor()
        tabchangecount += 1
        ' The documents sort is reset on every init, before setup and the monitor data read.
        pdfdocuments_sort = "created-"
        load_config_ini()
        read_monitor_data()
    End Sub

    Public Sub on_init_menu_matres()
        mymaterialorder.init_main()
    End Sub
    Public Sub on_init_menu_tickets()

    End Sub
    Public Sub on_init_menu_ticketevents()
        myuser.build_ticketevents()
    End Sub
    Public Sub on_init_menu_createTicket()
        ticket.valid_days = myuser.mycisconfig.tickets_validindays
    End Sub
    Public Sub on_init_menu_drucker()
        load_config_ini()

        tabchangecount += 1

        ' Loads the customer master data for the current kunnr before the document selections are
        ' prepared.
        sapkna1.read_sapdata_immediate(kunnr)

        ' Only the monitor section starts selected; all other sections and options start off on
        ' every init.
        pdf_select_monitor = True
        pdf_select_visits = False
        pdf_select_offers = False
        pdf_select_orders = False
        pdf_select_basic = False
        pdf_select_artikel = False
        pdf_select_faktura = False
        pdf_with_diagrams = False
        pdf_select_contacts_withtexts = False
        pdf_use_vkbur = False

        ' defaults or last selection
        pdf_orders_years = orders_years
        pdf_visits_years = visits_years
        pdf_orders_sort = orders_sort
        pdf_offers_years = offers_years
        pdf_offers_sort = offers_sort
        pdf_materials_years = materials_years
        pdf_materials_count = materials_count
        pdf_materials_sort = materials_sort
        pdf_openitems_selection = openitems_selection

        load_pdfsettings()

        ' Slot-backed fields that were never set get the defaults below. Here orders_years falls
        ' back to "open", materials_sort to "netwr" and openitems_selection to 8, unlike the
        ' values set in load_config_ini.
        If Slot.visits_years.IsNull Then visits_years = 1
        If Slot.visits_pernr.IsNull Then visits_pernr = "*"
        If Slot.visits_parnr.IsNull Then visits_parnr = "*"
        If Slot.visits_ernam.IsNull Then visits_ernam = "*"
        If Slot.orders_ernam.IsNull Then orders_ernam = "*"
        If Slot.inquiries_ernam.IsNull Then inquiries_ernam = "*"
        If Slot.inquiries_pernr.IsNull Then inquiries_pernr = "*"
        If Slot.newinquiries_ernam.IsNull Then newinquiries_ernam = "*"
        If Slot.newinquiries_pernr.IsNull Then newinquiries_pernr = "*"
        If Slot.newoffers_ernam.IsNull Then newoffers_ernam = "*"
        If Slot.newoffers_pernr.IsNull Then newoffers_pernr = "*"
        If Slot.offers_ernam.IsNull Then offers_ernam = "*"
        If Slot.offers_pernr.IsNull Then offers_pernr = "*"
        If orders_years = "" Then orders_years = "open"
        If orders_sort = "" Then orders_sort = "erdat-"
        If offers_years = "" Then offers_years = "open3"
        If offers_sort = "" Then offers_sort = "erdat-"
        If Slot.materials_years.IsNull Then materials_years = 1
        If Slot.materials_count.IsNull Then materials_count = 10
        If materials_sort = "" Then materials_sort = "netwr"
        If Slot.openitems_selection.IsNull Then openitems_selection = 8

        ' Builds the document list after all selections and defaults above are in place.
        build_pdfdocuments()
    End Sub
    Public Sub on_enter_menu_drucker()
        sapkna1.read_sapdata_immediate(kunnr)
    End Sub
    Public Sub on_enter_menu_suche()
        ' data for this customer already read?
        If kunnr = "" OrElse
           sapkna1.kunnr = kunnr Then
            ' no
        Else
            ' new data required --> switch directly to landing page
            read_monitor_data()
            ic.NextScreen("menu_monitor", "")
        End If
    End Sub
    Public Sub on_enter_menu_calendar()
        calendar_check_kunnr()
    End Sub
    Public Sub on_enter_menu_monitor()
        read_monitor_data()
    End Sub
    Public Sub on_enter_menu_reports()
        reports_check_kunnr()
    End Sub
    Public Sub on_init_menu_visits()
        read_visits_data()
    End Sub
    Public Sub on_enter_menu_visits()
        read_visits_data()
    End Sub

    Public Sub on_init_menu_faktura()
        read_faktura_data()
    End Sub
    Public Sub on_enter_menu_faktura()
        read_faktura_data()
    End Sub
    Public Sub on_init_menu_orders()
        read_orders()
    End Sub
    Public Sub on_enter_menu_orders()
        read_orders()
    End Sub

    Public Sub on_init_menu_inquiries()
        read_inquiries()
    End Sub
    Public Sub on_enter_menu_inquiries()
        read_inquiries()
    End Sub
    Public Sub on_init_menu_offers()
        read_offers()
    End Sub
    Public Sub on_enter_menu_offers()
        read_offers()
    End Sub
    Public Sub on_init_menu_basic()
        read_basic_data()
    End Sub
    Public Sub on_init_menu_campaigns()
        ' Defaults are applied only when unset, and campaigns are read only while the list is
        ' empty, so later visits keep the loaded list.
        If allcampaigns_interval = "" Then allcampaigns_interval = "M6"
        If allcampaigns_sort = "" Then allcampaigns_sort = "vondt"

        If allcampaigns.Count = 0 Then read_allcampaigns()
    End Sub

    Public Sub on_init_menu_reports()
        reports_check_kunnr()
    End Sub
    Public Sub on_enter_menu_basic()
        read_basic_data()
    End Sub
    Public Sub on_init_menu_artikel()
        tabchangecount += 1
        ' Clearing this value on init resets which order materials are shown.
        materials_from_orders_displayed = ""
    End Sub
    Public Sub on_init_menu_spesen()
        load_config_ini()
        myspesenbeleg.initialize()
        tabchangecount += 1
    End Sub
    Public Sub on_enter_menu_spesen()
        myspesenbeleg.enter()
    End Sub

    Public Sub on_init_menu_administration()
        myuser.mycisconfig.load()
    End Sub

    Public Sub on_enter_menu_artikel()
        ' Material data is read before basic data and build_htmlbasic. The update level is raised
        ' afterwards, so anything comparing it sees a change.
        read_material_data()
        read_basic_data()
        build_htmlbasic()
        materialpriceconditions_updatelevel += 1
    End Sub
    Public Sub on_enter_customerorder()
        mycustomerorder.check_kunnr()
    End Sub

    Public Sub on_enter_menu_serviceorder()
        reports_check_kunnr()
        ' Operations are refreshed on entry only when the operations interval is "AC".
        If myservice.opsinterval = "AC" Then myservice.refresh_operations()
    End Sub
    Public Sub on_init_customervisit()
        myvisit.start()
    End Sub
    Public Sub on_init_customercontact()
        mycontact.start()
    End Sub

    Public Sub on_init_menu_serviceorder()
        myservice.read_operations()
    End Sub

    Public Sub on_init_menu_tiles()
        load_config_ini()
        tabchangecount += 1

        ' The launchpad customer is refreshed only when one is already set; an empty current_kunnr
        ' stays empty here. The change level is raised on every init.
        If mylaunchpad.current_kunnr <> "" Then
            mylaunchpad.current_kunnr = kunnr
            mylaunchpad.current_name1 = sapkna1.name1
        End If

        mylaunchpad.change_level += 1
    End Sub

    Public Sub on_enter_menu_tiles()
        ' A differing kunnr, including a first visit with an empty current_kunnr, reloads the
        ' master data, records the customer and its name, and raises the change level.
        If mylaunchpad.current_kunnr <> kunnr Then
            sapkna1.read_sapdata_immediate(kunnr)
            mylaunchpad.current_kunnr = kunnr
            mylaunchpad.current_name1 = sapkna1.name1
            mylaunchpad.change_level += 1
        End If
    End Sub
End Class
