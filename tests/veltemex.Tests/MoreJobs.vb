Imports System.IO
Imports veltemex
Imports Xunit

''' <summary>
''' Jobs of the application not tested elsewhere, each from the start: tickets by mail and
''' self-registration (they stop at sending the mail), logoff and the session monitor, the
''' launchpad, changing an inquiry, the SAP GUI logon test and sessions, the SAP GUI web dialog and
''' the long-text helpers. The SMTP server, the SAP GUI and the ERP can't be had here.
''' </summary>
Public Class MoreJobs

    Private Const NoSapGui As String = "SAP GUI is not available on this machine: no connection to "

    ''' <summary>An SMTP server that nothing answers on, with a login (Mono's mail client has no default credentials).</summary>
    Private Const Smtp As String = "smtp_host 127.0.0.1" & vbLf & "smtp_port 9" & vbLf & "smtp_username cis" & vbLf & "smtp_password secret" & vbLf & "smtp_sender_email cis@example.com"

    Private Shared Sub Config(a As App, lines As String)
        File.AppendAllText(a.Disk("config/config.ini"), vbLf & lines & vbLf)
    End Sub

    <Fact>
    Sub SelfRegistrationWritesTheUserAndATicketHeLogsOnWithBeforeTheMailIsSent()
        Using a As New App()
            Config(a, Smtp)
            a.Run("guest", logonoptions:="SignUp")
            a.Host.SetSlot("session.anonymous", True)
            Assert.True(a.Host.Run({"user.on_logon"}))
            Assert.Equal("user.register", a.Host.Session.Startscreen)
            a.Host.Run({"user.demoregister_prename=Anna", "user.demoregister_name=Muster", "user.demoregister_email=anna@example.com", "user.demoregister_company=Muster AG"})
            Assert.False(a.Host.Call("user.register"))
            Assert.True(a.Said("error", "EMAIL_SMTP_ERROR"))
            Assert.True(a.Said("log", "Registrierungsanfrage für CIS mobile Demo: Muster anna@example.com Muster AG"))
            ' Another registrant with the same name before the "@" gets no ticket for that user.
            a.Host.Run({"user.demoregister_email=anna@other.example"})
            Assert.False(a.Host.Call("user.register"))
            Assert.True(a.Said("error", "ERROR_TICKET_NOVALIDEMAIL"))
            ' The administrator sees the new user and his ticket of 60 days.
            a.Run("admin")
            Dim u As user = CType(a.Host.ClassRep("user"), user)
            Dim newuser As cisuser = u.ticketusers.Cast(Of cisuser).Single()
            Assert.Equal({"anna", "anna@example.com"}, {newuser.username, newuser.email})
            Assert.True(a.Host.Call("veltemex.ticket_goto_tickets"))
            Dim t As ticket = u.tickets.Cast(Of ticket).Single()
            Assert.Equal("anna", t.username)
            Assert.Equal(Date.Today.AddDays(60), t.valid_until.Date)
            Assert.Matches("^[a-z]{5}$", t.key)
            ' With the ticket from the mail (password: the user name) he logs on.
            a.Run("anna", logonoptions:="ticket=" & t.key)
            Assert.True(a.Host.Run({"user.on_logon", "user.logon"}), String.Join(" | ", a.Host.Messages))
        End Using
    End Sub

    <Fact>
    Sub TicketRequestBacksUpTheTicketsOnceADayAndNeedsTheUsersEmail()
        Using a As New App()
            Config(a, Smtp)
            a.IssueTicket()
            Dim tickets As String = File.ReadAllText(a.Disk("config/tickets/tickets.cis"))
            ' The new ticket would go to the e-mail address of the ticket user, after the mail.
            a.Run("demo", logonoptions:="requestNewLogonTicket")
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.False(a.Said("error", "ERROR_TICKET_NOVALIDEMAIL"))
            Assert.Equal(tickets, File.ReadAllText(a.Disk("config/tickets/tickets.cis")))
            a.Run("anna", logonoptions:="requestNewLogonTicket")
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.True(a.Said("error", "ERROR_TICKET_NOVALIDEMAIL"))
            Dim backup As String = Directory.GetFiles(a.Disk("config/tickets/backup_tickets")).Single()
            Assert.Equal(tickets, File.ReadAllText(backup))
        End Using
    End Sub

    <Fact>
    Sub SessionMonitorListsTheHostsSessionsByUserAndLogoffEndsTheSession()
        Using r As New JobRun()
            For Each s As String() In {New String() {"zoe", "", "17"}, New String() {"anna", "web2", "4711"}}
                ' A row as the host lists it (the stand-in host lists none).
                Dim st As New sessionstatus()
                r.Main.sessions.Add(st)
                st.user = s(0) : st.forwardhost = s(1) : st.processid = CInt(s(2))
                st.inbytes = 3072 : st.runtime = 2.5 : st.stepcount = 5
            Next
            Assert.True(r.Call("veltemex.goto_sessions"))
            Assert.Contains("veltemex.menu_sessions", r.Host.Screens)
            Assert.Equal({"anna", "zoe"}, r.Main.sessions.Cast(Of sessionstatus).Select(Function(s) s.user))
            Assert.Equal({"web2 4711", "17"}, r.Main.sessions.Cast(Of sessionstatus).Select(Function(s) s.extprocessid))
            Assert.True(r.Call("veltemex.sessions[0].convert"))
            Dim first As sessionstatus = CType(r.Main.sessions(0), sessionstatus)
            Assert.Equal({3.0, 0.5}, {first.kb_inbytes, first.avgruntime})
            Assert.True(r.Call("veltemex.exit_logoff"))
            Assert.Contains("logoff", r.Host.Events)
        End Using
    End Sub

    <Fact>
    Sub LaunchpadBuildsTheTilesTheLayoutTabsAndRightsAllowAndOpensTheirScreens()
        Using a As New App()
            Config(a, "layout_page_tiles *,-customers" & vbLf & "administrators admin" & vbLf & "tab_campaigns no")
            Directory.CreateDirectory(a.Disk("files/demo/pdfexport"))
            File.WriteAllText(a.Disk("files/demo/pdfexport/visit_1.pdf"), "%PDF")
            File.WriteAllText(a.Disk("files/demo/pdfexport/offer_2.pdf"), "%PDF")
            Dim v As veltemex = a.Start()
            Dim tiles As List(Of tile) = v.mylaunchpad.mytiles.Cast(Of tile).ToList()
            Dim active As List(Of String) = tiles.Where(Function(t) t.active = "X").Select(Function(t) t.tabname).ToList()
            ' Left out: by the layout, by the switched-off tab, for a user who is no administrator,
            ' and the add-on's eight tiles (the add-on has no Tile hooks).
            For Each off As String In {"suche", "campaigns", "ticketusers", "configuration", "sessions", "addon"}
                Assert.DoesNotContain(off, active)
            Next
            Assert.Equal(8, tiles.Where(Function(t) t.tabname = "addon").Count())
            Dim pdf As tile = tiles.Single(Function(t) t.tabname = "drucker")
            Assert.Equal("2", pdf.indicator)
            Assert.EndsWith(" demo", tiles.Single(Function(t) t.tabname = "settings").bottomtext)
            ' Back on the launchpad with another customer, it takes him and counts as changed.
            Dim level As Integer = v.mylaunchpad.change_level
            v.kunnr = "0000012345"
            Assert.True(a.Host.Call("veltemex.on_enter_menu_tiles"))
            Assert.Equal({"0000012345", CStr(level + 1)}, {v.mylaunchpad.current_kunnr, CStr(v.mylaunchpad.change_level)})
            Assert.True(a.Host.Call("veltemex.mylaunchpad.tileaction", pdf.id))
            Assert.Contains("veltemex.menu_drucker", a.Host.Screens)
            Assert.True(a.Host.Call("veltemex.mylaunchpad.tileaction", tiles.Single(Function(t) t.tabname = "suche").id))
            Assert.DoesNotContain("veltemex.menu_suche", a.Host.Screens)
            Assert.True(a.Host.Call("veltemex.mylaunchpad.tileaction", tiles.Single(Function(t) t.tabname = "logout").id))
            Assert.Contains("logoff", a.Host.Events)
        End Using
    End Sub

    <Fact>
    Sub ChangingAnInquiryTakesTheSelectedCustomerAndStopsAtItsSalesAreaFromTheErp()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.RequestInfo", "KUNNR:12345"))
            Assert.False(r.Call("veltemex.change_inquiry", "10000001"))
            Assert.True(r.Said("error", "ERROR_VISIT_SALESUNIT(1000, 10, 00)"))
            Assert.Equal({"0000012345", "0000012345"}, {r.Main.kunnr, r.Main.sapknvv.kunnr})
            Assert.DoesNotContain("veltemex.customerinquiry", r.Host.Screens)
            ' The inquiry's buttons: leaving goes back to the list it was opened from (the
            ' customer's, read before) and marks it there; saving takes its customer for the
            ' application, then needs the SAP GUI.
            r.Main.kunnr_inquiries = r.Main.kunnr
            Dim q As customerinquiry = r.Main.mycustomerinquiry
            q.vbeln = "10000001" : q.calling_screen = "menu_inquiries" : q.kunnr = "0000054321"
            Assert.True(r.Call("veltemex.mycustomerinquiry.on_exit_main"))
            Assert.Equal("10000001", r.Main.selected_inquiry_vbeln)
            Assert.Contains("veltemex.menu_inquiries", r.Host.Screens)
            Assert.False(r.Call("veltemex.mycustomerinquiry.save"))
            Assert.True(r.Said("info", "INFO_CUSTOMER_CHANGED"))
            Assert.Equal("0000054321", r.Main.kunnr)
            Assert.True(r.Said("error", NoSapGui & "erp (client 100, user cis)"))
        End Using
    End Sub

    <Fact>
    Sub ConfigurationSaveCopiesTheUploadedLogoAndWritesTheCompany()
        Using r As New JobRun()
            File.WriteAllBytes(r.Run.Disk("logo.png"), {137, 80, 78, 71})
            r.Host.Options.Uploads("logo.png") = r.Run.Disk("logo.png")
            Assert.True(r.Call("veltemex.goto_administration"))
            r.Host.Run({"user.mycisconfig.ufilename=logo.png", "user.mycisconfig.process_upload", "user.mycisconfig.firmenname=Muster GmbH"})
            Assert.True(r.Call("user.mycisconfig.save"))
            Assert.Equal({137, 80, 78, 71}, File.ReadAllBytes(r.Run.Disk("config/images/companylogo.png")))
            Assert.Contains("firmenname Muster GmbH", File.ReadAllText(r.Run.Disk("config/company.ini")))
        End Using
    End Sub

    <Fact>
    Sub SapGuiLogonTestUsesTheConnectionInTheEditor()
        Using r As New JobRun()
            r.Host.Input("user.mycisconfig.sapconnect", "qas")
            Assert.True(r.Call("veltemex.test_logon_sapgui"))
            Assert.True(r.Said("info", "Error: " & NoSapGui & "qas (client 100, user cis)"))
            Assert.True(r.Said("log", "Fehler bei SAP GUI Anmeldung: " & NoSapGui & "qas"))
        End Using
    End Sub

    <Fact>
    Sub SapGuiSessionIsMadeOnceWithItsTraceUntilItIsQuit()
        Using r As New JobRun("trace_scripting yes")
            Assert.False(r.Call("veltemex.mycustomerinquiry.start_VA12"))
            Assert.True(r.Said("error", NoSapGui & "erp (client 100, user cis)"))
            ' The failed session is kept: the next step does not log on again.
            Assert.False(r.Call("veltemex.mycustomerinquiry.start_VA12"))
            Assert.True(r.Said("error", "not logged on to erp"))
            Dim logons As Func(Of Integer) = Function() File.ReadAllLines(r.Run.Disk("logs/sapgui_trace.txt")).Where(Function(l) l.Contains(" Logon erp 100 cis de:")).Count()
            Assert.Equal(1, logons())
            Assert.True(veltemex.QuitSapgui())
            Assert.Null(veltemex.sapgui)
            Assert.False(r.Call("veltemex.mycustomerinquiry.start_VA12"))
            Assert.Equal(2, logons())
        End Using
    End Sub

    <Fact>
    Sub SapGuiDialogRecordsTheStepsAndPassesTheTypedFields()
        Using r As New JobRun()
            Dim d As sapdialog = r.Main.mysapdialog
            Assert.True(r.Call("veltemex.mysapdialog.start_recording"))
            Assert.True(r.Said("info", "Error: " & NoSapGui & "erp"))
            Assert.True(d.recording_active)
            d.inputvalues = "{}"
            Assert.True(r.Call("veltemex.mysapdialog.enter", "/nVA03"))
            Assert.StartsWith("<br> sapgui.Enter(""/nVA03"")<br><br><span", d.recorded_script)
            Assert.Equal(1, d.screen_stepno)
            ' Typed values go to the screen's fields by the short ids ("X-n") the page was rendered with.
            d.recording_active = False
            d.ids.AddRange({"wnd[0]/usr/ctxtVBAK-VBELN", "wnd[0]/usr/txtVBKD-BSTKD"})
            d.inputvalues = "{""X-2"":""PO 4711""}"
            Assert.True(r.Call("veltemex.mysapdialog.enter", ""))
            Assert.Equal("PO 4711", d.sapgui.GetField("wnd[0]/usr/txtVBKD-BSTKD"))
            Assert.Empty(d.ids)
        End Using
    End Sub

    <Fact>
    Sub PrintingAVisitAsksForItsLongTextAsHtmlAndAsPlainText()
        Using r As New JobRun()
            Dim v As customervisit = CType(r.Main.allvisitsdb.AddNew(), customervisit)
            v.visitid = "4711" : v.kunnr = "0000099999" : v.tdid = "0001"
            Assert.True(r.Call("veltemex.print_customer_visit", "4711:x"))
            Assert.Contains("customervisit.preview", r.Host.Screens)
            ' Text name (the visit number, 10 digits), text id, object; then the language.
            Assert.Equal({"0000004711", "0001", "VBKA"}, JobRun.Rows(r.Main.rfc_input_text).Take(3))
            Assert.Equal({"CIS.READ_TEXT_AS_HTML", "CIS.READ_TEXT_AS_ASCII"}, r.ErpCalls().Where(Function(c) c.StartsWith("CIS.READ_TEXT")))
            Assert.Equal("99999", r.Main.myvisit.kunnr_out)
        End Using
    End Sub

End Class
