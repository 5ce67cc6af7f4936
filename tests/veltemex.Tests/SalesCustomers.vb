Imports System.IO
Imports NormeLor
Imports veltemex
Imports Xunit

''' <summary>
''' Jobs of group B (customers) from the start, with input made here. The ERP answers nothing:
''' the tests see what the jobs ask it for and what they make of rows put into their folders.
''' </summary>
Public Class SalesCustomers

    Private Shared Function Customer(f As Folder, kunnr As String, name As String, pstlz As String, Optional regio As String = "DE.11") As mycustomer
        Dim c As mycustomer = CType(f.AddNew(), mycustomer)
        ' The street is built from the postal code, so customers sharing a code also share a
        ' street in the address strings that the map jobs build.
        c.kunnr = kunnr : c.name1 = name : c.pstlz = pstlz : c.ort01 = "Berlin" : c.stras = "Weg " & pstlz
        c.land1 = "DE" : c.land1text = "Deutschland" : c.regio = regio
        Return c
    End Function

    ''' <summary>My customers of the start, read at once (the ERP gives none), then three of them put in.</summary>
    Private Shared Function ThreeCustomers(r As JobRun) As Folder
        Dim all As Folder = r.Main.mycustomers_all
        ' Adler and Crone share 10115 and region DE.11, while Bauer has its own code and DE.09, so
        ' the postal code filter later keeps two of the three.
        Customer(all, "0000000001", "Adler", "10115")
        Customer(all, "0000000002", "Bauer", "80331", "DE.09")
        Customer(all, "0000000003", "Crone", "10115")
        Return all
    End Function

    <Fact>
    Sub CustomerSearchAsksTheErpWithTheInput()
        Using r As New JobRun()
            ' Name and country are typed in lower case and sent in upper case. The request totals
            ' 39 rows, and since the ERP answers nothing, reccount stays 0.
            r.Host.Input("veltemex.sapkna1_search.name", "meier")
            r.Host.Input("veltemex.sapkna1_search.country", "de")
            r.Host.Input("veltemex.sapkna1_search.selcount", "0")
            Assert.True(r.Call("veltemex.search"))
            Dim sent As List(Of String) = JobRun.Rows(r.Main.rfc_input)
            Assert.Equal({"1000", "10", "00", "MEIER", "", "", "DE"}, sent.Take(7))
            Assert.Equal("1", sent(9))
            Assert.Equal(14 + 2 * 10 + 5, sent.Count)
            Assert.Contains("CIS.SEARCH_CUSTOMERS", r.ErpCalls())
            Assert.Equal(0, r.Main.sapkna1_search.reccount)
        End Using
    End Sub

    <Fact>
    Sub MyCustomersAskTheErpForTheUsersListAndTheCurrentCustomer()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            ' Counting the folder triggers two ERP calls in this order. The input holds the sales
            ' area in its fifth to seventh rows and the current customer last, and the filter
            ' starts at all.
            Assert.Equal(0, r.Main.mycustomers_all.Count)
            Assert.Equal({"CIS.MYCUSTOMERS", "CIS.MYCUSTOMERSINFO"}, r.ErpCalls())
            Dim sent As List(Of String) = JobRun.Rows(r.Main.mycustomers_input)
            Assert.Equal({"1000", "10", "00"}, sent.Skip(4).Take(3))
            Assert.Equal("0000012345", sent.Last())
            Assert.Equal("all", r.Main.mycustomers_filter)
        End Using
    End Sub

    <Fact>
    Sub MyCustomersArePagedAndFiltered()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.on_init_menu_suche"))
            Dim m As veltemex = r.Main
            ThreeCustomers(r)
            ' With two per page, the first build shows Adler and Bauer while the total stays 3. P+
            ' moves to the second page, from 3 to 3, which shows only Crone; after P--++ the list
            ' holds all three.
            m.mycustomers_max_display = 2
            m.rebuild_mycustomers()
            Assert.Equal({"Adler", "Bauer"}, m.mycustomers.Cast(Of mycustomer).Select(Function(c) c.name1))
            Assert.Equal(3, m.mycustomers_total_display)
            Assert.True(r.Call("veltemex.mycustomers_page", "P+"))
            Assert.Equal({3, 3}, {m.mycustomers_display_from, m.mycustomers_display_to})
            Assert.Equal("Crone", CType(m.mycustomers(0), mycustomer).name1)
            Assert.True(r.Call("veltemex.mycustomers_page", "P--++"))
            Assert.Equal(3, m.mycustomers.Count)
            ' Filtering starts again from the whole list and keeps the two customers at 10115.
            m.mycustomers_pstlz = "10115"
            m.filter_mycustomers_start()
            Assert.Equal({"Adler", "Crone"}, m.mycustomers.Cast(Of mycustomer).Select(Function(c) c.name1))
        End Using
    End Sub

    <Fact>
    Sub VisitFiltersOfMyCustomersGoByThePreviousAndNextVisit()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.on_init_menu_suche"))
            Dim m As veltemex = r.Main
            Dim all As Folder = ThreeCustomers(r)
            ' Adler has a next visit in 10 days, Bauer a previous one 5 months back, and Crone
            ' none. Traced through the asserts, id30 keeps only Adler and im06 adds Bauer. xm03
            ' keeps the two with no visit within three months of today on either side.
            CType(all(0), mycustomer).nextvisit1 = Today.AddDays(10)
            CType(all(1), mycustomer).prevvisit1 = Today.AddMonths(-5)
            m.mycustomers_filter = "id30"
            m.filter_mycustomers_start()
            Assert.Equal({"Adler"}, m.mycustomers.Cast(Of mycustomer).Select(Function(c) c.name1))
            m.mycustomers_filter = "im06"
            m.filter_mycustomers_start()
            Assert.Equal({"Adler", "Bauer"}, m.mycustomers.Cast(Of mycustomer).Select(Function(c) c.name1))
            m.mycustomers_filter = "xm03"
            m.filter_mycustomers_start()
            Assert.Equal({"Bauer", "Crone"}, m.mycustomers.Cast(Of mycustomer).Select(Function(c) c.name1))
            ' The trailing minus sorts descending and reorders mycustomers_all itself: Bauer's
            ' date comes first, and a customer without a previous visit follows it.
            m.mycustomers_sort = "prevvisit1-"
            m.sort_mycustomers()
            Assert.Equal("Bauer", CType(all(0), mycustomer).name1)
            Assert.True(CType(all(1), mycustomer).Slot.prevvisit1.IsNull)
        End Using
    End Sub

    <Fact>
    Sub PerformanceAsksForTheRevenuesOfTheCustomersAndAddsTheAverage()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.on_init_menu_suche"))
            ThreeCustomers(r)
            ' The complete list is built before build_performance, whose sales input then names
            ' the three customers after four leading rows. The first two ERP calls are the
            ' customer list reads, hence the Skip(2).
            r.Main.build_mycustomers_complete()
            Assert.True(r.Call("veltemex.build_performance"))
            Assert.Equal({"CIS.PERFORMANCE_SALES", "CIS.PERFORMANCE_VISITS", "CIS.PERFORMANCE_COMPLAINTS"}, r.ErpCalls().Skip(2))
            Dim sent As List(Of String) = JobRun.Rows(r.Main.performance_sales_input)
            Assert.Equal({"1000", "10", "00"}, sent.Take(3))
            Assert.Equal({"0000000001", "0000000002", "0000000003"}, sent.Skip(4))
            ' There are four rows for three customers because the average row is added to the
            ' list; it counts in the total display but not in the customer count.
            Assert.Equal(4, r.Main.mycustomers_performance_all.Count)
            Assert.Equal(4, r.Main.myperformance_total_display)
            Assert.Equal(3, r.Main.myperformance_total_display_cust)
        End Using
    End Sub

    <Fact>
    Sub AbcClassesFollowTheCumulativeRevenueShare()
        Using r As New JobRun()
            Dim f As Folder = r.Main.mycustomers_performance_all
            ' The revenues 20, 50, 10 and 20 total 100. Sorted down to 50, 20, 20, 10, their
            ' running shares are 50, 70, 90 and 100 percent; the first two rows get A and the rest
            ' B, and the folder is left in that order.
            For Each revenue As Integer In {20, 50, 10, 20}
                Customer(f, CStr(revenue), "R" & revenue, "1").revenue_12 = revenue
            Next
            r.Main.build_performance_abc_class()
            Assert.Equal({"A", "A", "B", "B"}, f.Cast(Of mycustomer).Select(Function(c) c.abc_class_html))
            Assert.Equal({50.0, 20.0, 20.0, 10.0}, f.Cast(Of mycustomer).Select(Function(c) c.revenue_performance))
        End Using
    End Sub

    <Fact>
    Sub MapListsTheChosenCustomersAndRoundTripStartsAtTheCompany()
        Using r As New JobRun()
            ThreeCustomers(r)
            ' The keys are chosen as 3 then 1, yet the addresses follow the folder's order with
            ' Adler first. Each entry is the name, the number without zeros, @@@, then street,
            ' code, city and country name.
            r.Main.mycustomers_googlemap = "0000000003|0000000001"
            Assert.True(r.Call("veltemex.RequestMyCustomersGoogleMap"))
            Assert.Equal("Adler 1@@@Weg 10115, 10115 Berlin, Deutschland|Crone 3@@@Weg 10115, 10115 Berlin, Deutschland", r.Main.mycustomers_googlemap_addresses)
            ' Mode F writes name;street,code city,country code for each customer and fills the
            ' round trip's start street and city.
            r.Main.mycustomers_roundtripmode = "F"
            Assert.True(r.Call("veltemex.RequestMyCustomersGoogleRoundtrip"))
            Assert.Equal("Adler;Weg 10115,10115 Berlin,DE|Crone;Weg 10115,10115 Berlin,DE", r.Main.mycustomers_roundtrip_addresses)
            Assert.Equal({"Hauptstrasse 1", "Berlin"}, {r.Main.mycustomers_roundtrip_startstreet, r.Main.mycustomers_roundtrip_startcity})
            ' Nine padded numbers bring the INFO_GOOGLEMAP_MAXEXC message, and only the three
            ' existing customers end up in the addresses.
            r.Main.mycustomers_googlemap = String.Join("|", Enumerable.Range(1, 9).Select(Function(i) i.ToString("0000000000")))
            Assert.True(r.Call("veltemex.RequestMyCustomersGoogleMap"))
            Assert.True(r.Said("info", "INFO_GOOGLEMAP_MAXEXC"))
            Assert.Equal(3, r.Main.mycustomers_googlemap_addresses.Split("|"c).Length)
        End Using
    End Sub

    <Fact>
    Sub MonitorStopsAtTheErpsTransactionCheck()
        Using r As New JobRun("notificationvkorglist 1000,2000")
            ' Without a customer the monitor stops at once. With a customer, the eight transaction
            ' codes go to the ERP; with no answer, the first one, VD03, is reported not found and
            ' the read fails.
            Assert.False(r.Call("veltemex.on_init_menu_monitor"))
            Assert.True(r.Said("error", "ERROR_NO_CUSTOMERNUMBER"))
            r.Main.kunnr = "0000012345"
            Assert.False(r.Call("veltemex.read_monitor_data"))
            Assert.Equal({"VD03", "VAP3", "VA25", "VA05", "VC/2", "VC01N", "VA23", "VA01"}, JobRun.Rows(r.Main.tcode_input))
            Assert.Contains("CIS.TCODE_AUTHORIZATION", r.ErpCalls())
            Assert.True(r.Said("error", "ERROR_TCODE_NOT_FOUND(VD03"))
            ' Only the configured notification list replaces the session's value.
            Assert.True(r.Call("veltemex.notifications_update_list"))
            ' The configured 1000,2000 arrives as the first input row, ahead of the other two
            ' sales area values.
            Assert.Equal({"1000,2000", "10", "00"}, JobRun.Rows(r.Main.iwviqmel_input).Take(3))
        End Using
    End Sub

    <Fact>
    Sub BasicDataReadsTheCustomerAndSalesAreaChangeIsSaved()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            Assert.True(r.Call("veltemex.on_init_menu_basic"))
            Assert.True(r.Main.basic_loaded)
            Assert.Equal("0000012345", r.Main.kunnr_basic)
            Assert.True(r.Call("veltemex.build_salesareas"))
            Assert.Equal({"1000", "10", "00"}, JobRun.Rows(r.Main.rfc_input))
            Assert.Contains("CIS.SALES_AREAS", r.ErpCalls())
            ' The new sales area is given as text, confirmed in an info message and written into
            ' the user's settings file.
            Assert.True(r.Call("veltemex.change_salesarea", "2000 / 20 / 01"))
            Assert.True(r.Said("info", "Vertriebsbereich 2000 / 20 / 01"))
            Dim settings As String = File.ReadAllText(r.Run.Disk("users/demo/usersettings.xml"))
            Assert.Contains("2000", settings)
        End Using
    End Sub

    <Fact>
    Sub SalesStatisticsAskForTheYearsOfTheCustomer()
        Using r As New JobRun()
            r.Main.kunnr = "0000012345"
            Assert.Equal(0, r.Main.stats001periods_db.Count)
            Dim sent As List(Of String) = JobRun.Rows(r.Main.stats001_input)
            ' The statistics start on January 1 four years back, so a request made in any year
            ' covers that year and the four before it; after the date, the input holds 1000 and X.
            Dim start As String = New Date(Today.Year - 4, 1, 1).ToString("yyyyMMdd")
            Assert.Equal({"1000", "10", "00", "0000012345", start, "1000", "X"}, sent.Take(7))
            Assert.Contains("CIS.STATS001", r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub SalesStatisticsRowsGiveOneLinePerSwitchedOnFigure()
        Using r As New JobRun("snnn_ordercount no")
            Dim row As simplestring = CType(r.Main.stats001_output.AddNew(), simplestring)
            ' The row has eighteen tab-separated fields: three leading ones, then three blocks of
            ' five. The first block feeds the AE line, with 1.000,50 read as 1000.5, and the
            ' second feeds UM, with 50 as netwr4. The third gives no line, since snnn_ordercount
            ' is switched off.
            row.content = String.Join(vbTab, {"V", "P", "T", "1.000,50", "2", "3", "4", "5", "10", "20", "30", "40", "50", "9", "9", "9", "9", "9"})
            r.Main.build_stats001()
            Dim lines As List(Of s001display) = r.Main.stats001.Cast(Of s001display).ToList()
            Assert.Equal({"AE", "UM"}, lines.Select(Function(l) l.statsalestype))
            Assert.Equal(1000.5D, lines(0).netwr0)
            Assert.Equal(50D, lines(1).netwr4)
        End Using
    End Sub

End Class
