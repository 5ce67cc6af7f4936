Imports System.IO
Imports Xunit

''' <summary>The application's jobs that work locally, each run from the start as the host runs it.</summary>
Public Class JobTests

    <Fact>
    Sub Logon_with_the_issued_ticket_opens_the_start_screen()
        ' Each App copies the root folder into its own temporary folder and deletes it on Dispose,
        ' so files written by one test never reach another.
        Using a As New App()
            ' Start issues the ticket first when none is held yet, so this single call covers the
            ' administrator's run and then the logon of "demo".
            Dim v As veltemex = a.Start()
            Assert.Equal("veltemex.menu_tiles", a.Host.Session.Startscreen)
            Assert.Contains("veltemex.menu_tiles", a.Host.Screens)
            ' The logon leaves the shown instance in the Shared field, so code that reads that
            ' field sees the same object the host shows.
            Assert.Same(v, veltemex.mys10cis)
            Assert.Equal("demo", v.myuser.username)
            ' These two dictionary values and the company name come from the copied config files,
            ' since no ERP answers here.
            Assert.Equal("1000", veltemex.dictionary.GetItem("VKORG"))
            Assert.Equal("erp", veltemex.dictionary.GetItem("SAPLOGON_CONNECTION"))
            Assert.Equal("Demo GmbH", v.mycompany.firmenname)
            ' The tiles count what is known here (the add-on's reports, the ticket users); the
            ' counters the ERP gives stay at 0.
            Dim tiles As Dictionary(Of String, String) = v.mylaunchpad.mytiles.Cast(Of tile).Where(Function(t) t.active = "X").ToDictionary(Function(t) t.tabname, Function(t) t.indicator)
            ' Eight is the count of the add-on's reports, and one is the single ticket user that
            ' IssueTicket created.
            Assert.Equal("8", tiles("reports"))
            Assert.Equal("1", tiles("ticketusers"))
            Assert.Equal("0", tiles("orders"))
        End Using
    End Sub

    <Fact>
    Sub Administrator_issues_a_ticket_kept_encrypted_and_locking_it_refuses_the_logon()
        Using a As New App()
            Dim key As String = a.IssueTicket()
            ' IssueTicket sets the generated length to between 8 and 10, so a key of 7 or 11
            ' letters would fail this pattern.
            Assert.Matches("^[a-z]{8,10}$", key)
            Assert.True(a.Said("info", "INFO_TICKET_CREATED"))
            Dim stored As String = File.ReadAllText(a.Disk("config/tickets/tickets.cis"))
            ' The tickets file must not hold the key or the user name as plain text.
            Assert.DoesNotContain(key, stored)
            Assert.DoesNotContain("demo", stored)
            a.Start()
            ' Run starts a new host and resets the Shared fields, so the administrator's run sees
            ' only what the earlier runs left on disk.
            a.Run("admin")
            Assert.True(a.Host.Call("veltemex.ticket_goto_tickets"))
            ' A ticket is selected by its key with the user name appended, for example the key
            ' followed by "demo".
            Assert.True(a.Host.Call("veltemex.ticket_select", key & "demo"))
            Assert.True(a.Host.Call("veltemex.ticket_lock"))
            Assert.True(a.Said("info", "INFO_TICKET_LOCKED"))
            a.Run("demo", logonoptions:="ticket=" & key)
            ' on_logon returns False once the ticket is locked, and the error names the lock as
            ' its reason.
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.True(a.Said("error", "TICKET_NOT_ACCEPTED(TEXTSTRING_TICKET_LOCKED"))
        End Using
    End Sub

    <Fact>
    Sub Ticket_extension_and_deletion_show_in_the_ticket_events()
        Using a As New App()
            Dim key As String = a.IssueTicket()
            Dim u As user = CType(a.Host.ClassRep("user"), user)
            ' Taken before the extension so the expected date can be derived from it rather than
            ' from today.
            Dim until As Date = CType(u.tickets(0), ticket).valid_until
            Assert.True(a.Host.Call("veltemex.ticket_select", key & "demo"))
            Assert.True(a.Host.Call("veltemex.ticket_extenddate", "10"))
            ' Extending by "10" adds ten days to the earlier date: a ticket valid until day D is
            ' now valid until D plus 10.
            Assert.Equal(until.AddDays(10), CType(u.tickets(0), ticket).valid_until)
            Assert.True(a.Host.Call("veltemex.ticket_delete"))
            Assert.Equal(0, u.tickets.Count)
            Assert.True(a.Host.Call("veltemex.ticket_goto_ticketevents"))
            Assert.True(a.Host.Call("veltemex.on_init_menu_ticketevents"))
            Dim events As String() = u.ticketevents.Cast(Of protocolevent).Select(Function(e) e.name).ToArray()
            ' Index 1 is not checked here, while 0, 2 and 3 are, in the order the actions were
            ' taken.
            Assert.Equal(4, events.Length)
            Assert.StartsWith("LOG_TICKETUSER_ADDED(demo, demo@example.com", events(0))
            Assert.StartsWith("LOG_TICKET_EXTENDED(demo, " & key, events(2))
            Assert.StartsWith("LOG_TICKET_DELETED(demo, " & key, events(3))
            ' The deletion is recorded under the administrator, who ran IssueTicket, not under the
            ' ticket's user.
            Assert.Equal("admin", CType(u.ticketevents(3), protocolevent).username)
        End Using
    End Sub

    <Fact>
    Sub Configuration_saved_in_the_editor_is_what_the_next_logon_loads()
        Using a As New App()
            Dim v As veltemex = a.Start()
            Assert.True(a.Host.Call("veltemex.goto_administration"))
            Assert.Contains("veltemex.menu_administration", a.Host.Screens)
            a.Host.Input("user.mycisconfig.smtp_host", "mail.example.com")
            a.Host.Input("user.mycisconfig.tab_spesen", "false")
            ' The values entered on the screen are written only by save, so the ini file is read
            ' after it.
            Assert.True(a.Host.Call("user.mycisconfig.save"))
            Assert.True(a.Said("info", "INFO_CISCONFIG_SAVE_SUCCESS"))
            Dim ini As String = File.ReadAllText(a.Disk("config/config.ini"))
            Assert.Contains("smtp_host mail.example.com", ini)
            ' Lowercasing the file catches the key and the value whatever their case.
            Assert.DoesNotContain("sapconnectpassword cis", ini.ToLower())
            ' A second Start brings a fresh host and reset Shared fields, so the values checked
            ' below can only have come from the saved files.
            v = a.Start()
            Assert.Equal("mail.example.com", v.myuser.mycisconfig.smtp_host)
            Assert.False(v.myuser.mycisconfig.tab_spesen)
            ' The password still reaches the next run although it was not found in plain form in
            ' config.ini.
            Assert.Equal("cis", veltemex.sapconnectpassword)
        End Using
    End Sub

    <Fact>
    Sub Personal_settings_are_kept_for_the_next_logon()
        Using a As New App()
            a.Start()
            Assert.True(a.Host.Call("veltemex.change_backgroundimage", "green"))
            a.Host.Input("user.navigationmode", "M")
            Assert.True(a.Host.Call("veltemex.set_navigationmode"))
            ' The background is already in the user's settings file before the next logon reads
            ' it.
            Assert.Contains("backgroundimage=""green""", File.ReadAllText(a.Disk("users/demo/usersettings.xml")))
            Dim v As veltemex = a.Start()
            ' With navigation mode "M" the logon picks the search screen instead of the tiles
            ' screen that the first test expects.
            Assert.Equal("veltemex.menu_suche", a.Host.Session.Startscreen)
            Assert.Equal("green", v.myuser.backgroundimage)
            Assert.Equal("M", v.myuser.navigationmode)
        End Using
    End Sub

    <Fact>
    Sub Pdf_dossier_settings_are_written_on_first_visit_and_read_back()
        Using a As New App()
            Dim v As veltemex = a.Start()
            ' The first visit of the printer screen writes pdfsettings.xml when it is missing, so
            ' it exists before anything is saved.
            Assert.True(a.Host.Call("veltemex.on_init_menu_drucker"))
            Assert.True(File.Exists(a.Disk("users/demo/pdfsettings.xml")))
            v.pdf_select_visits = True
            v.pdf_materials_count = 7
            Assert.True(a.Host.Call("veltemex.save_pdfsettings"))
            v = a.Start()
            ' After the new Start the fields hold their reset values until load_pdfsettings reads
            ' the file back.
            Assert.True(a.Host.Call("veltemex.load_pdfsettings"))
            Assert.True(v.pdf_select_visits)
            Assert.Equal(7, v.pdf_materials_count)
        End Using
    End Sub

    <Fact>
    Sub Visit_pdf_goes_to_the_users_export_folder_and_is_listed_in_the_dossier()
        Using a As New App()
            Dim v As veltemex = a.Start()
            Assert.True(a.Host.Call("veltemex.visitToPDF_save", "<h1>Besuch</h1><p>Neue Preisliste besprochen</p>"))
            Assert.True(a.Said("info", "INFO_PDF_VISIT_CREATED"))
            ' Single makes the test fail if the export folder holds no PDF or more than one.
            Dim pdf As String = Directory.GetFiles(a.Disk("files/demo/pdfexport"), "*.pdf").Single()
            ' Reading the PDF as text works only as long as the visit text is stored uncompressed
            ' in it.
            Dim text As String = File.ReadAllText(pdf)
            Assert.StartsWith("%PDF", text)
            Assert.Contains("Neue Preisliste besprochen", text)
            Assert.True(a.Host.Call("veltemex.on_init_menu_drucker"))
            Assert.Equal(Path.GetFileName(pdf), CType(v.pdfdocuments(0), pdfdocument).filename)
        End Using
    End Sub

    <Fact>
    Sub Orders_chart_is_drawn_as_png_for_the_user()
        Using a As New App()
            Dim v As veltemex = a.Start()
            ' Three orders on offsets of 1, 15 and 40 days from a fixed base date, worth 100, 1500
            ' and 4000.
            For Each d As Integer In {1, 15, 40}
                Dim o As order = CType(v.orders.AddNew(), order)
                o.erdat = New Date(2026, 10, 1).AddDays(d)
                o.netwr = 100 * d
            Next
            Assert.True(a.Host.Call("veltemex.RequestInfo", "INCLUDE:DiagramOrdersTimetable"))
            Dim png As String = Directory.GetFiles(a.Disk("temp/charts/demo"), "diagram_*.png").Single()
            ' Checks the file's leading bytes, so a file that merely carries a .png name would not
            ' pass.
            Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, File.ReadAllBytes(png).Take(4).ToArray())
            ' The page's HTML points to the image by its path relative to the run's folder.
            Assert.Contains("temp/charts/demo/" & Path.GetFileName(png), v.diagram_html)
        End Using
    End Sub

    <Fact>
    Sub Ticket_user_chart_is_drawn_from_the_hosts_logs()
        Using a As New App()
            a.Start()
            Directory.CreateDirectory(a.Disk("logs"))
            ' Each log line is tab-separated: time, step count, average time and user; one line is
            ' for "demo" and one for another user.
            File.WriteAllLines(a.Disk("logs/local.log.2026-12-08.txt"), {"10:00" & vbTab & "Steps=12" & vbTab & "AvgTime=0.50 sec" & vbTab & "User=demo" & vbTab,
                                                                    "11:00" & vbTab & "Steps=4" & vbTab & "AvgTime=1.50 sec" & vbTab & "User=anna" & vbTab})
            Assert.True(a.Host.Call("user.RequestDiagramTicketusers"))
            ' This one request draws three charts from the log, and the user's HTML holds one img
            ' tag for each of them.
            Assert.Equal(3, Directory.GetFiles(a.Disk("temp/charts/demo"), "diagram_*.png").Length)
            Assert.Equal(3, CType(a.Host.ClassRep("user"), user).diagram_html.Split({"<img"}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub

    <Fact>
    Sub Christmas_badge_entry_is_recorded_once()
        Using a As New App()
            Dim v As veltemex = a.Start()
            v.xmas_email = "anna@example.com"
            v.xmas_name = "Anna"
            v.xmas_feedback = "Stern"
            Assert.True(a.Host.Call("veltemex.xmas_save"))
            ' The second save with the same entry must not add a line: the file keeps exactly one.
            Assert.True(a.Host.Call("veltemex.xmas_save"))
            Dim lines() As String = File.ReadAllLines(a.Disk("users/xmas_2013.txt"))
            Assert.Single(lines)
            Assert.StartsWith("anna@example.com" & vbTab & "Anna" & vbTab, lines(0))
            ' The line ends with the feedback and then the language "de".
            Assert.EndsWith(vbTab & "Stern" & vbTab & "de", lines(0))
            Assert.True(a.Said("info", "TEXSTRING_XMAS_SOLVED(1"))
        End Using
    End Sub

    <Fact>
    Sub Calendar_places_a_new_visit_and_adds_an_overlapping_one_as_contact()
        Using a As New App()
            Dim v As veltemex = a.Start()
            v.kunnr = "0000100001"
            ' Fields are split by "|": an id starting with "#", start, end, a number, then the
            ' contact; contact 4711 is padded to 0000004711.
            Assert.True(a.Host.Call("veltemex.calendar_event_new", "#|2026-12-16T05:00:00|2026-12-16T08:00:00|0|4711=100001"))
            ' This event begins at 07:30, before the first one ends at 08:00, so it joins visit
            ' "#1" as a second contact and does not make a second visit.
            Assert.True(a.Host.Call("veltemex.calendar_event_new", "#|2026-12-16T07:30:00|2026-12-16T09:00:00|100001|4712=100001"))
            Dim visit As customervisit = CType(v.myvisitscalendar_upd.Single(), customervisit)
            Assert.Equal("#1", visit.visitid)
            Assert.Equal("0000100001", visit.kunnr)
            Assert.Equal("06:00", visit.vtime)
            Assert.Equal("08:00", visit.vtime2)
            Assert.Equal("0000004711=100001;0000004712=100001", visit.contacts)
            ' Deleting marks the visit as deleted instead of taking it out of the list, so the
            ' same object can still be checked.
            Assert.True(a.Host.Call("veltemex.calendar_event_delete", "#1"))
            Assert.True(visit.is_deleted)
        End Using
    End Sub

    <Fact>
    Sub Expenses_tab_opens_the_current_week()
        Using a As New App()
            Dim v As veltemex = a.Start()
            Assert.True(a.Host.Call("veltemex.on_init_menu_spesen"))
            ' Back to Monday: on a Sunday (0) (0+6) Mod 7 is 6 days back, on a Wednesday (3) it is
            ' 2 days back, and on a Monday 0.
            Dim monday As Date = Date.Today.AddDays(-((Date.Today.DayOfWeek + 6) Mod 7))
            Assert.Equal(monday, v.myspesenbeleg.spesen_mo)
            Assert.Equal(monday.AddDays(6), v.myspesenbeleg.spesen_so)
        End Using
    End Sub

    <Fact>
    Sub Unattended_pdf_export_reads_its_job_for_the_customer()
        Using a As New App()
            Directory.CreateDirectory(a.Disk("files/demo/pdfexport"))
            ' Job number 7 in the logon options makes the logon read pdfjob_7.xml from the user's
            ' export folder.
            File.WriteAllText(a.Disk("files/demo/pdfexport/pdfjob_7.xml"), "<pdfjob kunnr=""0000100001"" pdf_select_visits=""true"" orders_years=""2"" send_email=""false""/>")
            a.Run("demo", logonoptions:="pdfexport=7")
            Assert.True(a.Host.Run({"user.on_logon", "user.logon"}))
            ' An export logon picks a start screen of its own instead of the tiles.
            Assert.Equal("veltemex.pdfexport_auto", a.Host.Session.Startscreen)
            a.Host.ShowStartScreen()
            Dim v As veltemex = CType(a.Host.ClassRep("veltemex"), veltemex)
            ' The customer, the visit flag and the years shown on the screen are those written in
            ' the job file.
            Assert.Equal("0000100001", v.kunnr)
            Assert.True(v.pdf_select_visits)
            Assert.Equal("2", v.orders_years)
        End Using
    End Sub

End Class
