Imports veltemex
Imports Xunit

''' <summary>Jobs of group H (campaigns, customer lists, reports; leads stop at the sales-area check, see RuleTests), run from the start with input made here.</summary>
Public Class ServiceMarketing

    <Fact>
    Sub CampaignsAreCountedForTheConfiguredNamesAndReadInDetail()
        ' The campaigns line lists names separated by commas; a name may carry a ":CL1" style
        ' suffix.
        Using r As New JobRun("campaigns sommer:CL1,herbst")
            Assert.True(r.Call("veltemex.on_init_menu_campaigns"))
            Assert.Equal("M6", r.Main.allcampaigns_interval)
            ' The names are sent upper-cased and joined into one row. The ":CL1" suffix is not
            ' part of it.
            Assert.Equal({"SOMMER,HERBST"}, JobRun.Rows(r.Main.rfc_input))
            Assert.Equal(0, r.Main.allcampaigns.Count)
            ' CLINT is sent unpadded, while KUNNR is padded to 10 digits on the campaign.
            Assert.True(r.Request("Campaign", "CLINT:77", "KUNNR:4711"))
            Assert.Equal({"77"}, JobRun.Rows(r.Main.mycampaign.rfc_input))
            Assert.Equal("0000004711", r.Main.mycampaign.kunnr)
            Assert.Equal({"CIS.CAMPAIGNS_COUNT", "CIS.CAMPAIGN_READ_DETAIL"}, r.ErpCalls())
            ' One charted attribute gets a full row of the chart canvas.
            CType(r.Main.mycampaign.myiclass.attributes.AddNew(), iclassattr).atnam = "FARBE"
            Assert.True(r.Request("DiagramCampaignTotal", "CLINT:77"))
            Assert.Contains("height:260px", r.Main.diagram_html)
        End Using
    End Sub

    <Fact>
    Sub CustomerListIsCreatedWithDefaultsAndWritten()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.clist_goto_create"))
            Assert.Contains("veltemex.menu_clist_main", r.Host.Screens)
            Dim c As clist = r.Main.myclist
            Assert.Equal({"DAY", "X", "=MC"}, {c.genrule, c.peruser, c.baseclist})
            Assert.Equal({"DE", "EN"}, c.titles.Cast(Of dropdownitem).Select(Function(t) t.keyfield))
            ' Saving without an id fails before any write. Once an id and the first title are set,
            ' the save writes, sets status to "update" and raises the update count to 1.
            Assert.False(r.Call("veltemex.myclist.save"))
            Assert.True(r.Said("error", "Please specify an id"))
            r.Host.Run({"veltemex.myclist.id=TOP50", "veltemex.myclist.titles[0].textfield=Beste Kunden"})
            Assert.True(r.Call("veltemex.myclist.save"))
            Assert.Equal("update", c.status)
            Assert.Equal(1, r.Main.myclistadmin.clist_update_count)
            Assert.True(r.Said("info", "CLIST_SAVED"))
            ' The filter keeps only the list reads and the write, which shows the list is read
            ' once before and once after the write.
            Assert.Equal({"CIS.CLIST_READ", "CIS.CLIST_WRITE", "CIS.CLIST_READ"}, r.ErpCalls().Where(Function(n) n.StartsWith("CIS.CLIST_R") OrElse n = "CIS.CLIST_WRITE"))
        End Using
    End Sub

    <Fact>
    Sub ReportOfTheAddonIsMadeForTheSelectedCustomersAndCached()
        Using r As New JobRun()
            Assert.True(r.Call("veltemex.on_init_menu_reports"))
            Dim ids As List(Of String) = r.Main.reports.Cast(Of report).Select(Function(x) x.id).ToList()
            ' Eight reports are offered in this order. The first has the text key REPORT_SALES.
            Assert.Equal({"SALES1", "SALES2", "PRICING", "CREDIT", "CHANGES", "TIME", "COMPLAINTS", "BILLING"}, ids)
            Assert.Equal("REPORT_SALES", CType(r.Main.reports(0), report).text)
            Assert.True(r.Call("veltemex.executereport", ids(0)))
            Assert.Equal(ids(0), r.Main.report_id)
            ' With no customer selected, the report still returns True and only reports
            ' NO_CUSTOMER_SELECTED.
            Assert.True(r.Said("info", "NO_CUSTOMER_SELECTED"))
            Dim k As mycustomer = CType(r.Main.mycustomers_all.AddNew(), mycustomer)
            k.kunnr = "0000004711"
            k.name1 = "Meier GmbH"
            Assert.True(r.Call("veltemex.executereport", ids(0)))
            Assert.Contains(">" & Date.Today.Year & "</div>", r.Main.report_output_html)
            Dim cached As dropdownitem = r.Main.reports.Cast(Of report).First().cache.Cast(Of dropdownitem).Single()
            ' The cache key is the customer number followed by ten tab characters.
            Assert.Equal("0000004711" & New String(vbTab(0), 10), cached.keyfield)
            Assert.True(r.Call("veltemex.executereport", ids(0)))
            Assert.Equal(1, r.Main.reports.Cast(Of report).First().cache.Count)
            ' The report call appears only once although the report ran twice with a customer. The
            ' second run was served from the one cached entry.
            Assert.Equal({"CIS.MYCUSTOMERS", "CIS.MYCUSTOMERSINFO", "CISADDON.VIS01"}, r.ErpCalls())
        End Using
    End Sub

End Class
