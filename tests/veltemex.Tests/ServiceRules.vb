Imports veltemex
Imports Xunit

''' <summary>The rules the material, finance and service jobs rest on: selections, filters, sums, splits, checks.</summary>
Public Class ServiceRules

    ''' <summary>
    ''' MATNR is padded to 18 digits and matched exactly. MAKTG without "*" gets "%" on both sides
    ''' and its quote doubled. Empty text adds no text clause, so the select ends at VTWEG. A
    ''' trailing "*" becomes a trailing "%" only.
    ''' </summary>
    <Theory>
    <InlineData("4711", "MATNR", " AND  MATNR = '000000000000004711'")>
    <InlineData("o'neil", "MAKTG", " AND MAKTG LIKE '%O''NEIL%'")>
    <InlineData("", "MAKTG", "' AND VKORG = '1000' AND VTWEG = '10'")>
    <InlineData("ab-12*", "MFRPN", "MFRPN LIKE 'AB-12%'")>
    Sub MaterialSearchBuildsTheClauseOfItsSearchType(text As String, type As String, ending As String)
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.doMaterialSearch", text & vbTab & type))
            Assert.EndsWith(ending, r.Selects().Single())
        End Using
    End Sub

    ''' <summary>Due: the baseline date plus the last term set; the days overdue choose the list, its total and the chart's bars.</summary>
    <Fact>
    Sub OpenItemsAreFilteredByOverdueDaysWithCreditsNegative()
        Using r As New JobRun()
            ' Each array gives the baseline's days before today, the three term days, the
            ' debit/credit flag and the amount. Due days work out as 40−10=30, 30−20=10, 3, and
            ' 10−10=0.
            For Each x In {({40, 10, 0, 0, "S", 100}), ({30, 5, 20, 0, "H", 30}), ({3, 0, 0, 0, "S", 50}), ({10, 14, 0, 10, "S", 7})}
                Dim b As bsid = CType(r.Main.openitems1.AddNew(), bsid)
                b.zfbdt = Date.Today.AddDays(-x(0))
                b.zbd1t = x(1) : b.zbd2t = x(2) : b.zbd3t = x(3)
                b.shkzg = x(4)
                b.dmbtr = x(5)
            Next
            ' Selection 8 keeps the rows overdue 30 and 10 days. The credit row counts negative,
            ' so 100 − 30 = 70. Selection −1 keeps all four: 100 − 30 + 50 + 7 = 127.
            r.Main.openitems_selection = 8
            Assert.True(r.Call("veltemex.read_open_items"))
            Assert.Equal({30, 10, 3, 0}, r.Main.openitems1.Cast(Of bsid).Select(Function(b) b.duedays))
            Assert.Equal(2, r.Main.openitems2.Count)
            Assert.Equal(70D, r.Main.openitems2_total)
            Assert.True(r.Request("DiagramOverdueItems"))
            Assert.Contains("charts/demo/diagram_", r.Main.diagram_html)
            r.Main.openitems_selection = -1
            Assert.True(r.Call("veltemex.read_open_items"))
            Assert.Equal(4, r.Main.openitems2.Count)
            Assert.Equal(127D, r.Main.openitems2_total)
        End Using
    End Sub

    ''' <summary>The balance-years chart plots each year's sales, the sum of its periods.</summary>
    <Fact>
    Sub BalancePeriodsRunFromTheCarryForward()
        Using r As New JobRun()
            Dim k As knc1 = CType(r.Main.allknc1.AddNew(), knc1)
            k.gjahr = "2026"
            k.bukrs = "1000"
            k.umsav = 100D
            k.um01s = 50D
            k.um01h = 30D
            k.um02h = 20D
            k.um01u = 80D : k.um16u = 40D
            Assert.True(r.Request("DiagramBalanceYears"))
            ' The chart request fills umxxu as the sum of the periods, 80 + 40 = 120.
            Assert.Equal(120D, k.umxxu)
            Assert.Contains("charts/demo/diagram_", r.Main.diagram_html)
            Assert.True(r.Request("BalancePeriods", "BALANCESGJAHR:2026", "BALANCESBUKRS:1000"))
            Dim p As List(Of knc1period) = r.Main.allperiods.Cast(Of knc1period).ToList()
            Assert.Equal(16, p.Count)
            ' The running balance starts at the carry-forward: 100 + 50 − 30 = 120 after period 1,
            ' 120 − 20 = 100 after period 2, and unchanged in period 3.
            Assert.Equal({120D, 100D, 100D}, p.Take(3).Select(Function(x) x.umxxd))
            Assert.True(r.Request("BalancePeriods", "BALANCESGJAHR:2025", "BALANCESBUKRS:1000"))
            ' A year with no balance row leaves the period list empty.
            Assert.Equal(0, r.Main.allperiods.Count)
        End Using
    End Sub

    <Fact>
    Sub DispatchListFiltersByStatusAndMarksTheSelectedOperation()
        Using r As New JobRun()
            For Each x In {({"0010", "new", "01"}), ({"0020", "acc", "02"}), ({"0030", "new", "03"})}
                Dim op As rs02 = CType(r.Main.myservice.operationsdb.AddNew(), rs02)
                op.vornr = x(0)
                op.userstatcategory = x(1)
                op.aplzl = x(2)
            Next
            r.Main.myservice.operations_status = "new"
            r.Main.myservice.selected_operation_aplzl = "03"
            ' Status "new" keeps 0010 and 0030. Position 03 is the second kept row, index 1, so
            ' the selected number starts with "1#".
            Assert.True(r.Call("veltemex.myservice.read_operations"))
            Assert.Equal({"0010", "0030"}, r.Main.myservice.operations.Cast(Of rs02).Select(Function(o) o.vornr))
            Assert.StartsWith("1#", r.Main.myservice.selected_operation_number)
        End Using
    End Sub

    <Fact>
    Sub ListDatesFollowTheChosenInterval()
        Using r As New JobRun()
            Dim s As remoteservice = r.Main.myservice
            r.Host.Input("veltemex.myservice.listinterval", "CM")
            ' "CM" runs from the first to the last day of the current month.
            Assert.True(r.Call("veltemex.myservice.build_listdates"))
            Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, 1), s.listdate_from)
            Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, Date.DaysInMonth(Date.Today.Year, Date.Today.Month)), s.listdate_to)
            r.Host.Run({"veltemex.myservice.listinterval=*", "veltemex.myservice.listdate1ymd=2027-02-03", "veltemex.myservice.listdate2ymd="})
            Assert.True(r.Call("veltemex.myservice.build_listdates"))
            ' With "*" and an empty second date, both ends take the first date.
            Assert.Equal({New Date(2027, 2, 3), New Date(2027, 2, 3)}, {s.listdate_from, s.listdate_to})
        End Using
    End Sub

    ''' <summary>Thursday 4 to Tuesday 9 March 2027 as a whole-day absence: the weekend splits it in two runs.</summary>
    <Fact>
    Sub AbsenceIsSplitIntoRunsOfWorkingDays()
        Using r As New JobRun("default /GUIXT/SIS002 8" & vbLf & "default MYPERNR 00001234")
            Assert.True(r.Call("veltemex.myservice.clear_absences"))
            r.Host.Run({"veltemex.myservice.absencesinp[0].isddymd=2027-03-04", "veltemex.myservice.absencesinp[0].ieddymd=2027-03-09", "veltemex.myservice.absencesinp[0].learr=KRANK"})
            Assert.True(r.Call("veltemex.myservice.check_absences"))
            Dim runs = r.Main.myservice.absencessplit.Cast(Of rs09).Select(Function(a) a.isdd.Day & "-" & a.iedd.Day & " " & a.isdz & "-" & a.iedz & " " & a.ismnw)
            ' Each run covers two working days from 0730 to 1600 and counts 16.
            Assert.Equal({"4-5 0730-1600 16", "8-9 0730-1600 16"}, runs)
        End Using
    End Sub

    ''' <summary>
    ''' An end date with a time selection, a time that ends before it starts, and an end date before
    ''' the start are all refused. In each case the refusal comes before any ERP call.
    ''' </summary>
    <Theory>
    <InlineData("2027-03-04", "2027-03-05", "A1", "", "ABSENCES_WHOLE_DAY")>
    <InlineData("2027-03-04", "", "A1", "A2", "ABSENCES_WRONG_TIME")>
    <InlineData("2027-03-04", "", "1200", "0800", "ABSENCES_WRONG_TIME")>
    <InlineData("2027-03-05", "2027-03-04", "A3", "", "ABSENCES_WRONG_TIME")>
    Sub AbsenceInputIsRefused(start As String, [end] As String, fromTime As String, toTime As String, msgid As String)
        Using r As New JobRun("default /GUIXT/SIS002 8" & vbLf & "default MYPERNR 00001234")
            Assert.True(r.Call("veltemex.myservice.clear_absences"))
            Dim row As String = "veltemex.myservice.absencesinp[0]."
            r.Host.Run({row & "isddymd=" & start, row & "ieddymd=" & [end], row & "isdz_sel=" & fromTime, row & "iedz_sel=" & toTime, row & "learr=KRANK"})
            Assert.False(r.Call("veltemex.myservice.check_absences"))
            Assert.True(r.Said("error", msgid))
            Assert.Empty(r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub OverlappingAbsencesAreRefused()
        Using r As New JobRun("default /GUIXT/SIS002 8" & vbLf & "default MYPERNR 00001234")
            Assert.True(r.Call("veltemex.myservice.clear_absences"))
            For Each x In {({"0", "A3"}), ({"1", "A2"})}
                Dim row As String = "veltemex.myservice.absencesinp[" & x(0) & "]."
                r.Host.Run({row & "isddymd=2027-03-04", row & "isdz_sel=" & x(1), row & "learr=KRANK"})
            Next
            ' Each row is checked with the ERP, hence the two calls. Two rows on the same day with
            ' these selections then collide.
            Assert.False(r.Call("veltemex.myservice.check_absences"))
            Assert.True(r.Said("error", "ABSENCES_TIMEINTERSECT"))
            Assert.Equal({"CISADDON.CHECK_CONFIRMATION_TIME", "CISADDON.CHECK_CONFIRMATION_TIME"}, r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub CampaignNamesMustBeUnique()
        Using r As New JobRun("campaigns sommer,herbst:CL2,sommer")
            Assert.False(r.Call("veltemex.on_init_menu_campaigns"))
            ' Names are compared upper-cased, so "sommer" twice is a duplicate even though another
            ' entry carries a suffix. The error quotes the whole upper-cased list, and no ERP call
            ' is made.
            Assert.True(r.Said("error", "Duplicate campaign names in configuration:SOMMER,HERBST:CL2,SOMMER"))
            Assert.Empty(r.ErpCalls())
        End Using
    End Sub

End Class
