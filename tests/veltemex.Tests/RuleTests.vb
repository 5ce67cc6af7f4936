Imports System.IO
Imports Xunit

''' <summary>The rules, branches and error paths the start and the local jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Two apps are needed because the expired case issues its ticket differently. In the first
    ''' app, one appended character makes the issued ticket unknown. The next run brings the right
    ''' ticket but the password "secret", so each refusal comes from a different check.
    ''' </summary>
    <Fact>
    Sub Logon_is_refused_for_an_unknown_or_expired_ticket_and_a_wrong_password()
        Using a As New App()
            Dim key As String = a.IssueTicket()
            a.Run("demo", logonoptions:="ticket=" & key & "x")
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.True(a.Said("error", "TICKET_NOT_ACCEPTED"))
            a.Run("demo", "secret", "ticket=" & key)
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.True(a.Said("error", "TEXTSTRING_WRONG_PASSWORD"))
        End Using
        Using a As New App()
            ' days:=-1 issues a ticket whose validity already lies in the past, so the refusal
            ' carries the expired reason inside the TICKET_NOT_ACCEPTED text.
            Dim key As String = a.IssueTicket(days:=-1)
            a.Run("demo", logonoptions:="ticket=" & key)
            Assert.False(a.Host.Run({"user.on_logon"}))
            Assert.True(a.Said("error", "TICKET_NOT_ACCEPTED(TEXTSTRING_TICKET_EXPIRED"))
        End Using
    End Sub

    <Fact>
    Sub User_group_takes_its_own_configuration_and_its_tabs_choose_the_start_screen()
        Using a As New App()
            Dim key As String = a.IssueTicket()
            ' The sales group's file switches off the search, expenses and absence tabs and leaves
            ' reports on, so the start screen falls to the reports menu. The group is passed as
            ' Sales while the file name is lower case.
            File.WriteAllText(a.Disk("config/config.sales.ini"), "tab_suche no" & vbLf & "tab_spesen no" & vbLf & "tab_absence no" & vbLf & "tab_reports yes" & vbLf)
            a.Run("demo", logonoptions:="usergroup=Sales;ticket=" & key)
            Assert.True(a.Host.Run({"user.on_logon"}))
            Dim u As user = CType(a.Host.ClassRep("user"), user)
            Assert.EndsWith("config.sales.ini", u.mycisconfig.configpath)
            Assert.Equal("veltemex.menu_reports", a.Host.Session.Startscreen)
            ' The same ticket logs on a second time. With no file written for service, the shared
            ' config.ini is used and the search menu becomes the start screen; the user is fetched
            ' again so the asserts read the new run's object.
            a.Run("demo", logonoptions:="usergroup=service;ticket=" & key)
            Assert.True(a.Host.Run({"user.on_logon"}))
            u = CType(a.Host.ClassRep("user"), user)
            Assert.EndsWith("config.ini", u.mycisconfig.configpath)
            Assert.Equal("veltemex.menu_suche", a.Host.Session.Startscreen)
        End Using
    End Sub

    <Fact>
    Sub Reports_preset_the_current_customer_once_and_keep_the_users_choice()
        Using a As New App()
            ' Order matters here. Init with no customer leaves the preset off, and the first enter
            ' with a customer switches it on. Once the user has switched it off, a new customer no
            ' longer turns it back on, while kunnr_reports still follows the current customer.
            Dim v As veltemex = a.Start()
            v.kunnr = ""
            Assert.True(a.Host.Call("veltemex.on_init_menu_reports"))
            Assert.False(v.report_current_customer)
            v.kunnr = "0000100001"
            Assert.True(a.Host.Call("veltemex.on_enter_menu_reports"))
            Assert.True(v.report_current_customer)
            v.report_current_customer = False
            v.kunnr = "0000100002"
            Assert.True(a.Host.Call("veltemex.on_enter_menu_reports"))
            Assert.False(v.report_current_customer)
            Assert.Equal("0000100002", v.kunnr_reports)
            Assert.Equal(8, v.reports.Count)
        End Using
    End Sub

    <Fact>
    Sub New_visit_inquiry_lead_offer_and_order_stop_without_the_customers_sales_area_from_the_erp()
        Using a As New App()
            ' leads_inquirytype is configured to ZL, the same value given to inquirytype below;
            ' the last assertions show that the failed buttons leave that type as it was.
            File.AppendAllText(a.Disk("config/config.ini"), vbLf & "leads_inquirytype ZL" & vbLf)
            Dim v As veltemex = a.Start()
            v.kunnr = "0000100001"
            v.inquirytype = "ZL"
            ' With no sales area from the ERP, each of the four buttons returns False with the
            ' same message, so the message is counted four times. sapknvv ends up holding the
            ' customer, and no screen beyond the tiles menu is opened.
            For Each button As String In {"new_customer_visit", "new_inquiry", "new_offer", "new_order"}
                Assert.False(a.Host.Call("veltemex." & button))
            Next
            Assert.Equal(4, a.Host.Messages.Where(Function(m) m.Text = "ERROR_VISIT_SALESUNIT(1000, 10, 00)").Count())
            Assert.Equal("0000100001", v.sapknvv.kunnr)
            Assert.Equal("ZL", v.inquirytype)
            Assert.Equal({"veltemex.menu_tiles"}, a.Host.Screens)
        End Using
    End Sub

    <Fact>
    Sub Folder_cache_reads_back_the_folder_it_stored_and_not_under_another_key()
        Using r As New JobRun()
            Dim f As NormeLor.Folder = r.Main.rfc_input
            CType(f.AddNew(), simplestring).content = "KG"
            Assert.True(s10foldercache.Export(f, "meins"))
            ' Late bound: Mono binds the host's entries when it compiles a method, this one before the host is up.
            Dim c As Object = New s10foldercache
            ' The new cache object uses the same key as the export, and its DatabaseUpdate must
            ' succeed. The key lgort was never exported, so DatabaseRead returns False.
            c.folderkey = "meins"
            Assert.True(c.ic.DatabaseUpdate())
            c.folderkey = "lgort"
            Assert.False(c.ic.DatabaseRead(True))
        End Using
    End Sub

    <Fact>
    Sub Christmas_entry_without_a_name_is_not_recorded()
        Using a As New App()
            Dim v As veltemex = a.Start()
            ' The entry has an address but no name: xmas_save still returns True, but no file is
            ' written and the entry is not marked as solved.
            v.xmas_email = "anna@example.com"
            Assert.True(a.Host.Call("veltemex.xmas_save"))
            Assert.False(File.Exists(a.Disk("users/xmas_2013.txt")))
            Assert.False(v.Xmas_issolved)
        End Using
    End Sub

    <Fact>
    Sub Unattended_pdf_export_without_its_job_file_logs_off()
        Using a As New App()
            ' pdfexport=8 asks for an unattended export whose job file was never put on the disk.
            ' Logon itself succeeds, and only showing the start screen leads to the logoff event.
            a.Run("demo", logonoptions:="pdfexport=8")
            Assert.True(a.Host.Run({"user.on_logon", "user.logon"}))
            a.Host.ShowStartScreen()
            Assert.Contains("logoff", a.Host.Events)
        End Using
    End Sub

End Class
