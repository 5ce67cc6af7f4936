' Builds the campaign pie-chart image and loads the customer overview through batched remote
' calls, with helpers for module hints, key/value parsing and list sorting.
' RequestDiagramCampaignTotal draws one pie per charted attribute of the current client's
' campaign, writes a PNG under the session temp path and stores an img tag in diagram_html.
' read_monitor_data fills one positional input list per overview section and queues each request.
' It runs the queue once with RfcExecuteDeferredCalls, then calls the build_ and sort_ methods
' that turn the outputs into display data. complaints_update_list and notifications_update_list
' repeat one section of that flow on their own.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO

Partial Public Class veltemex
    Inherits S10_veltemex

    'Public Const ChartDirectorRedistributeLicense As String = "YOUR-CHARTDIRECTOR-LICENSE-CODE"

    Public Sub RequestDiagramCampaignTotal()
        ' Registers the ChartDirector license code before any chart object is created in this
        ' method.
        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

        ' Dieser Pfad ist von IIS Angelegt und darf auf dem Server verbleiben. Wichtig nicht ins frontend kopieren
        Dim idclint As String = dictionary.GetItem("CLINT")
        ' The first campaign whose clint equals the CLINT dictionary value wins; if none matches,
        ' mycampaign keeps whatever it held before this call.
        For Each campaign As campaign In allcampaigns
            If campaign.clint = idclint Then
                mycampaign = campaign
                Exit For
            End If
        Next

        ' Per-user chart folder under the session root; separators are written as backslashes here
        ' and converted when the file is saved.
        Dim chartdirectory As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User

        ' Counts the attributes that will actually get a pie, which sets the canvas height below.
        Dim countcharts As Integer = 0

        ' Long-text attributes get no chart, so they are left out of the height count.
        For Each iclassattr As iclassattr In mycampaign.myiclass.attributes
            If Not mycampaign.myiclass.is_attr_longtext(iclassattr.atnam) Then
                countcharts = countcharts + 1
            End If
        Next
        ' Rows of three charts, rounded up. For example, four charted attributes give two rows,
        ' so the canvas height is CHARTFAC * 260 * 2.
        countcharts = Math.Ceiling(countcharts / 3)
        ' Canvas is CHARTFAC * 800 wide with one CHARTFAC * 260 band per row; every pixel size in
        ' this method is scaled by CHARTFAC so the image can be drawn larger than it is shown.
        Dim c As New ChartDirector.MultiChart((CHARTFAC * 800), CHARTFAC * 260 * (countcharts))
        ' In ChartDirector a colour of &HFF000000 is fully transparent, so the canvas, each pie
        ' and its legend have no background fill.
        c.setBackground(&HFF000000)


        ' CreateDirectory returns without error when the folder already exists, so repeated calls
        ' are fine.
        Directory.CreateDirectory(chartdirectory)
        ' Tick count as suffix gives each generated image its own file name, so a new diagram is
        ' not hidden by a cached older one.
        Dim postfix As String = (Date.Now.Ticks()).ToString

        ' The test is on all attributes, not only charted ones; when the list is empty the fixed
        ' placeholder image is shown instead.
        If mycampaign.myiclass.attributes.Count > 0 Then
            Dim index As Integer = 0
            ' index counts only attributes that got a pie; myrow (index Mod 3) is the horizontal
            ' slot and mycol (index / 3 rounded down) the vertical band.
            Dim myrow As Integer = index Mod 3 ' left right
            Dim mycol As Integer = Math.Floor(index / 3)

            For Each iclassattr As iclassattr In mycampaign.myiclass.attributes
                If Not mycampaign.myiclass.is_attr_longtext(iclassattr.atnam) Then
                    ' Pie sized to fit one 260-wide slot of the canvas.
                    Dim p As New ChartDirector.PieChart(CHARTFAC * 250, CHARTFAC * 240, 15658751, 0, 1)
                    p.setBackground(&HFF000000)
                    p.setBorder(ColorTranslator.ToWin32(Color.LightGray))

                    ' Pie centre and radius, all scaled by CHARTFAC.
                    p.setPieSize(CHARTFAC * 160, CHARTFAC * 130, CHARTFAC * 55)

                    ' Vertical legend near the left edge lists the value names set by setData
                    ' below.
                    Dim box1 As ChartDirector.LegendBox = p.addLegend(1, CHARTFAC * 15, True, "Helvetica", CHARTFAC * 9)
                    box1.setBackground(&HFF000000, &HFF000000)

                    ' Sector labels show the raw count rather than a percentage.
                    p.setLabelFormat("{value}")
                    p.setLabelStyle("Helvetica", CHARTFAC * 9)
                    p.setSectorStyle(6, &HFFFFFF, 1)

                    ' Keys of clakunnr have the form attribute name, tab, value key; this prefix
                    ' selects the keys for the current attribute.
                    Dim klakunnr As String = iclassattr.atnam & ControlChars.Tab
                    Dim kunnrleadlist As New List(Of String)

                    For Each key As String In mycampaign.clakunnr.Keys
                        If key.StartsWith(klakunnr) Then
                            kunnrleadlist.AddRange(mycampaign.clakunnr(key))
                        End If
                    Next


                    ' First pass only counts matching keys so the two arrays can be sized; with no
                    ' match valcnt stays 0 and the arrays are empty (upper bound -1).
                    Dim valcnt As Integer = 0
                    For Each val As String In mycampaign.clakunnr.Keys
                        If val.StartsWith(klakunnr) Then valcnt = valcnt + 1
                    Next

                    Dim vals(valcnt - 1) As Double
                    Dim names(valcnt - 1) As String


                    ' valcnt is reused as the fill position for the second pass, which walks the
                    ' same keys in the same order as the count.
                    valcnt = 0
                    For Each val As String In mycampaign.clakunnr.Keys
                        If val.StartsWith(klakunnr) Then
                            ' When clistcompleted is 0 no slot is filled, so vals keeps zeros and
                            ' names keeps Nothing for every matching key.
                            If mycampaign.clistcompleted > 0 Then
                                Dim newvalscount As Integer = mycampaign.clakunnr(val).Count
                                Dim percent As Integer = CInt((newvalscount * 100) / mycampaign.clistcompleted)
                                ' A key "A" tab "B" splits into the attribute name "A" and the
                                ' value key "B"; valuename turns that pair into the text shown in
                                ' the legend.
                                Dim attrvalln As String = val.Split(ControlChars.Tab)(0)
                                Dim attrvalsn As String = val.Split(ControlChars.Tab)(1)
                                Dim attrval As String = mycampaign.myiclass.mymeta.valuename(attrvalln, attrvalsn)
                                ' Each slice's size is the number of entries stored under that
                                ' value key.
                                vals(valcnt) = newvalscount
                                names(valcnt) = attrval
                                valcnt = valcnt + 1
                            End If
                        End If
                    Next
                    p.setData(vals, names)

                    ' Title is the attribute's description text, not its technical name.
                    Dim t1 As ChartDirector.TextBox = p.addTitle(7, iclassattr.atbez, "Helvetica", CHARTFAC * 9, 0)
                    myrow = index Mod 3
                    mycol = Math.Floor(index / 3)


                    ' Places the pie in its slot; for index 4, myrow is 1 and mycol is 1, so the
                    ' pie goes to x = 10 + CHARTFAC * 260, y = CHARTFAC * 260.
                    c.addChart(10 + (CHARTFAC * myrow * 260), CHARTFAC * mycol * 260, p)

                    index = index + 1
                End If
            Next
            ' Save the chart
            Dim mystream As Image = c.makeImage()
            ' Backslashes are replaced by the platform separator so the same path string works on
            ' any host OS.
            mystream.Save((chartdirectory & "\" & "diagram_" & postfix & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), Drawing.Imaging.ImageFormat.Png)
            ' Display height is not scaled by CHARTFAC, so the CHARTFAC-sized image is shown at
            ' 800 pixels wide and 260 per row; two rows give 520.
            Dim myheight As String = 260 * (countcharts)
            ' Image URL is relative, three folders up, and uses forward slashes, mirroring the
            ' folder the file was written to.
            diagram_html = "<img alt=''  style='width:800px; height:" & myheight & "px;' src='../../../" & ic.Session().TempPath & "" & "/charts/" & ic.Session().User & "/diagram_" & postfix & ".png'>"
            ' Raising the change level on both branches tells anything tracking it that
            ' diagram_html has new content.
            diagram_compaigntotal_changelevel = diagram_compaigntotal_changelevel + 1
        Else
            diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_compaigntotal_changelevel = diagram_compaigntotal_changelevel + 1
        End If
    End Sub

    ''' <summary>
    ''' Answers an action with a hint listing which further modules exist for the layout named in
    ''' the action parameter.
    ''' </summary>
    Public Sub show_modules()


        Dim layout As String = ic.ActionParameter
        Dim layout_extensions As New Dictionary(Of String, String)
        ' Keys are field-list strings matched exactly against the action parameter; any other
        ' value, including an empty one, gets the "none available" message.
        layout_extensions.Add("~~~vbeln", "Kopfdaten;Positionen;Konditionen;Partner")
        layout_extensions.Add("~~~itm_number;~~~vbeln", "Belegfluss;Versand")

        If layout_extensions.ContainsKey(layout) Then
            ic.InfoMessage("", "Verfügbare Module: " & layout_extensions(layout))
        Else
            ic.InfoMessage("", "Keine weiteren Module verfügbar")
        End If
    End Sub

    ''' <summary>
    ''' Parses "key:value|key:value" text into a dictionary; for example "ab : 1|AB:2|x" yields one
    ''' entry, AB = "2".
    ''' </summary>
    Public Function keydictionary(nestedkey As String) As Dictionary(Of String, String)

        Dim kdict As New Dictionary(Of String, String)
        ' Aufteilen nach Trennzeichen
        Dim splitstring() As String = nestedkey.Split("|"c)

        ' Durchlaufen der Key-Value-Paare
        For Each keyvalue In splitstring
            ' A pair splits into exactly two parts only when it holds a single colon; a pair like
            ' "a:b:c" or one without a colon is dropped silently.
            Dim keystring() As String = keyvalue.Split(":"c)

            ' Sicherstellen, dass das Key-Value-Paar gültig ist
            If keystring.Length = 2 Then
                ' Keys are upper-cased and trimmed, so "ab " and "AB" are the same key; values are
                ' only trimmed.
                Dim mykey = keystring(0).ToUpper.Trim
                Dim myval = keystring(1).Trim
                ' On a repeated key the later pair overwrites the earlier one instead of raising
                ' an error.
                If kdict.ContainsKey(mykey) Then
                    kdict(mykey) = myval
                Else
                    kdict.Add(mykey, myval)
                End If

            End If
        Next
        ' An empty input string gives an empty dictionary, as its single piece has no colon.
        Return kdict

    End Function

    ''' <summary>
    ''' Loads every overview section for the current kunnr; requests are queued first and run
    ''' together in one batch, and only then are the results built into display data.
    ''' </summary>
    Public Sub read_monitor_data()

        ' The error message is raised but execution does not stop here, so the rest of the method
        ' still runs with an empty kunnr.
        If kunnr = "" Then
            ic.ErrorMessage("ERROR_NO_CUSTOMERNUMBER")
        End If

        ' kunnr_monitor holds the customer whose data is already loaded; asking again for the same
        ' customer does no remote work.
        If kunnr = kunnr_monitor Then
            Exit Sub
        End If
        check_tcode("VD03", True)
        check_tcode("VAP3", True)
        ' These four readers are cleared before their new keys are set and read, so nothing from a
        ' previously loaded customer carries over.
        sapknb1.ic.Clear()
        sapknb5.ic.Clear()
        sapknvv.ic.Clear()
        sapknkk.ic.Clear()

        contacts_html = ""

        ' First half of a two-step read of the customer master; read_sapdata is called with the
        ' same kunnr after the deferred calls have run.
        sapkna1.init_read_sapdata(kunnr, True)
        sapknb1.kunnr = kunnr
        ' Company code, area and sales area values come from the shared dictionary, so they must
        ' be set there before this method runs.
        sapknb1.bukrs = dictionary.GetItem("BUKRS")
        sapknb1.ic.RfcDatabaseRead(True, True, "")

        sapknb5.kunnr = kunnr
        sapknb5.bukrs = dictionary.GetItem("BUKRS")
        sapknb5.maber = dictionary.GetItem("MABER")

        sapknb5.ic.RfcDatabaseRead(True, True, "")


        sapknvv.kunnr = kunnr
        sapknvv.vtweg = dictionary.GetItem("VTWKU")
        sapknvv.spart = dictionary.GetItem("SPAKU")
        sapknvv.vkorg = dictionary.GetItem("VKORG")
        sapknvv.ic.RfcDatabaseRead(True, True, "")


        sapknkk.kunnr = kunnr
        sapknkk.kkber = dictionary.GetItem("KKBER")
        sapknkk.ic.RfcDatabaseRead(True, True, "")
        ' Each *_input list is positional: the order of the AddNew calls is the parameter order
        ' sent to the remote function, so entries must not be reordered.
        viqmel_input.Clear()
        viqmel_output.Clear()
        ' A section is requested only when the overview layout contains it; its input and output
        ' lists are cleared either way, so a hidden section builds from empty data.
        If check_layout_part("overview", "complaints") Then
            Dim ss = CType(viqmel_input.AddNew, simplestring)
            ' Pattern used throughout: a non-empty list from the user configuration replaces the
            ' single default value from the dictionary.
            If myuser.mycisconfig.complaintvkorglist <> "" Then
                ss.content = myuser.mycisconfig.complaintvkorglist
            Else
                ss.content = dictionary.GetItem("VKORG")
            End If
            ss = CType(viqmel_input.AddNew, simplestring)

            If myuser.mycisconfig.complaintvtweglist <> "" Then
                ss.content = myuser.mycisconfig.complaintvtweglist
            Else
                ss.content = dictionary.GetItem("VTWEG")
            End If

            ss = CType(viqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.complaintspartlist <> "" Then
                ss.content = myuser.mycisconfig.complaintspartlist
            Else
                ss.content = dictionary.GetItem("SPART")
            End If

            ss = CType(viqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.complaintqmartlist <> "" Then
                ss.content = myuser.mycisconfig.complaintqmartlist
            Else
                ss.content = dictionary.GetItem("CONFIG_DEFAULT_QMART")
            End If

            ' Complaint age limit in months: "*" means 1000 months and empty means 36; any other
            ' text must be a whole number, or CInt throws.
            Dim maxage As String = myuser.mycisconfig.complaintmaxage
            If maxage = "*" Then maxage = "1000"
            'Gets the last date for complaint
            If maxage = "" Then maxage = "36"

            Dim lastdate As Date = Date.Today
            ' Lower date bound sent as yyyyMMdd; a limit of 12 gives the date twelve months before
            ' today.
            lastdate = lastdate.AddMonths(CInt(maxage) * -1)
            Dim lastvalidviqmeldate As String = lastdate.ToString("yyyyMMdd")

            ss = CType(viqmel_input.AddNew, simplestring)
            ss.content = lastvalidviqmeldate

            ss = CType(viqmel_input.AddNew, simplestring)
            ss.content = kunnr
            ' Queued with the tag "complaints" and executed later in the batch run by
            ' RfcExecuteDeferredCalls.
            ic.RfcRequest("CIS.COMPLAINTS", "S", viqmel_input, viqmel_output, True, "complaints")
        End If

        iwviqmel_input.Clear()
        iwviqmel_output.Clear()

        ' Same remote function as complaints, but with the notification settings and the
        ' CONFIG_DEFAULT_IWART type list; the results land in separate lists.
        If check_layout_part("overview", "notifications") Then
            Dim ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationvkorglist <> "" Then
                ss.content = myuser.mycisconfig.notificationvkorglist
            Else
                ss.content = dictionary.GetItem("VKORG")
            End If
            ss = CType(iwviqmel_input.AddNew, simplestring)

            If myuser.mycisconfig.notificationvtweglist <> "" Then
                ss.content = myuser.mycisconfig.notificationvtweglist
            Else
                ss.content = dictionary.GetItem("VTWEG")
            End If

            ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationspartlist <> "" Then
                ss.content = myuser.mycisconfig.notificationspartlist
            Else
                ss.content = dictionary.GetItem("SPART")
            End If

            ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationqmartlist <> "" Then
                ss.content = myuser.mycisconfig.notificationqmartlist
            Else
                ss.content = dictionary.GetItem("CONFIG_DEFAULT_IWART")
            End If


            ' Same age rules as for complaints: "*" gives 1000 months, empty gives 36.
            Dim maxage As String = myuser.mycisconfig.notificationmaxage
            If maxage = "*" Then maxage = "1000"
            'Gets the last date for complaint

            If maxage = "" Then maxage = "36"
            Dim lastdate As Date = Date.Today
            lastdate = lastdate.AddMonths(CInt(maxage) * -1)
            Dim lastvalidviqmeldate As String = lastdate.ToString("yyyyMMdd")

            ss = CType(iwviqmel_input.AddNew, simplestring)
            ss.content = lastvalidviqmeldate

            ss = CType(iwviqmel_input.AddNew, simplestring)
            ss.content = kunnr
            ic.RfcRequest("CIS.COMPLAINTS", "S", iwviqmel_input, iwviqmel_output, True, "notifications")
        End If


        ' The sales statistics input is built even when the sales section is hidden; it is then
        ' just never sent.
        stats001_input.Clear()
        stats001_output.Clear()

        Dim ss2 = CType(stats001_input.AddNew, simplestring)
        If myuser.mycisconfig.salesvkorglist <> "" Then
            ss2.content = myuser.mycisconfig.salesvkorglist
        Else
            ss2.content = dictionary.GetItem("VKORG")
        End If
        ss2 = CType(stats001_input.AddNew, simplestring)
        If myuser.mycisconfig.salesvtweglist <> "" Then
            ss2.content = myuser.mycisconfig.salesvtweglist
        Else
            ss2.content = dictionary.GetItem("VTWEG")
        End If

        ss2 = CType(stats001_input.AddNew, simplestring)
        If myuser.mycisconfig.salesspartlist <> "" Then
            ss2.content = myuser.mycisconfig.salesspartlist
        Else
            ss2.content = dictionary.GetItem("SPART")
        End If
        ss2 = CType(stats001_input.AddNew, simplestring)
        ss2.content = kunnr


        Dim yearbegin As DateTime = Date.Today
        Dim minyear As DateTime = New DateTime(yearbegin.Year, 1, 1)
        ' Start date is January 1 of the current year moved back snnn_years minus one years, so a
        ' value of 3 covers the current year and the two before it.
        minyear = minyear.AddYears(1 - CInt(myuser.mycisconfig.snnn_years))

        ss2 = CType(stats001_input.AddNew, simplestring)
        ss2.content = minyear.ToString("yyyyMMdd")
        ss2 = CType(stats001_input.AddNew, simplestring)
        ss2.content = myuser.mycisconfig.snnn_factor
        ss2 = CType(stats001_input.AddNew, simplestring)
        ' This slot is always sent empty; its position must be kept because parameters are matched
        ' by order.
        ss2.content = ""
        ss2 = CType(stats001_input.AddNew, simplestring)
        ss2.content = dictionary.GetItem("VISS001")
        If check_layout_part("overview", "sales") Then
            Dim salessum_fubname As String = "CIS.STATS001"
            Dim ishql As String = ""
            ' When MySales returns True, the add-on function named by ishql as it stands after the
            ' call replaces the standard statistics function.
            If MySales(ishql) Then
                salessum_fubname = "CISADDON." & ishql
            End If

            ic.RfcRequest(salessum_fubname, "S", stats001_input, stats001_output, True, "stats001")
        End If

        contacts_input.Clear()
        contacts_output.Clear()
        Dim ss3 = CType(contacts_input.AddNew, simplestring)
        ss3.content = kunnr
        ' Contact input is only the customer number.
        If check_layout_part("overview", "contacts") Then ic.RfcRequest("CIS.CUSTOMER_CONTACTS", "S", contacts_input, contacts_output, True, "contacts")


        contracts.Clear()
        contracts_input.Clear()
        contracts_output.Clear()
        ' Contracts use the contract sales-area lists; the literal "E", the date "19000101" and
        ' "*" fill their fixed positions.
        Dim ic3 = CType(contracts_input.AddNew, simplestring)
        ic3.content = kunnr
        ic3 = CType(contracts_input.AddNew, simplestring)
        ic3.content = "E"

        ic3 = CType(contracts_input.AddNew, simplestring)
        If myuser.mycisconfig.contractvkorglist <> "" Then
            ic3.content = myuser.mycisconfig.contractvkorglist
        Else
            ic3.content = dictionary.GetItem("VKORG")
        End If

        ic3 = CType(contracts_input.AddNew, simplestring)
        If myuser.mycisconfig.contractvtweglist <> "" Then
            ic3.content = myuser.mycisconfig.contractvtweglist
        Else
            ic3.content = dictionary.GetItem("VTWEG")
        End If

        ic3 = CType(contracts_input.AddNew, simplestring)
        If myuser.mycisconfig.contractspartlist <> "" Then
            ic3.content = myuser.mycisconfig.contractspartlist
        Else
            ic3.content = dictionary.GetItem("SPART")
        End If

        ic3 = CType(contracts_input.AddNew, simplestring)
        ic3.content = "19000101"
        ic3 = CType(contracts_input.AddNew, simplestring)
        ic3.content = "*"
        If check_layout_part("overview", "contracts") Then ic.RfcRequest("CIS.SALES_DOCUMENTS2", "S", contracts_input, contracts_output, True, "contracts")


        ' Agreements reuse the contract sales-area lists, but their customer number goes last
        ' instead of first.
        agreements.Clear()
        agreements_input.Clear()
        agreements_output.Clear()
        Dim ic5 = CType(agreements_input.AddNew, simplestring)
        If myuser.mycisconfig.contractvkorglist <> "" Then
            ic5.content = myuser.mycisconfig.contractvkorglist
        Else
            ic5.content = dictionary.GetItem("VKORG")
        End If

        ic5 = CType(agreements_input.AddNew, simplestring)
        If myuser.mycisconfig.contractvtweglist <> "" Then
            ic5.content = myuser.mycisconfig.contractvtweglist
        Else
            ic5.content = dictionary.GetItem("VTWEG")
        End If

        ic5 = CType(agreements_input.AddNew, simplestring)
        If myuser.mycisconfig.contractspartlist <> "" Then
            ic5.content = myuser.mycisconfig.contractspartlist
        Else
            ic5.content = dictionary.GetItem("SPART")
        End If

        ic5 = CType(agreements_input.AddNew, simplestring)
        ic5.content = kunnr
        If check_layout_part("overview", "agreements") Then ic.RfcRequest("CIS.AGREEMENTS", "S", agreements_input, agreements_output, True, "agreements")

        ' Partners and relationships always use the dictionary sales area (VKORG, VTWKU, SPAKU),
        ' not configured lists.
        customerpartners.Clear()
        customerpartners_input.Clear()
        customerpartners_output.Clear()
        Dim ic4 = CType(customerpartners_input.AddNew, simplestring)
        ic4.content = kunnr
        ic4 = CType(customerpartners_input.AddNew, simplestring)
        ic4.content = dictionary.GetItem("VKORG")
        ic4 = CType(customerpartners_input.AddNew, simplestring)
        ic4.content = dictionary.GetItem("VTWKU")
        ic4 = CType(customerpartners_input.AddNew, simplestring)
        ic4.content = dictionary.GetItem("SPAKU")
        If check_layout_part("overview", "partners") Then ic.RfcRequest("CIS.CUSTOMER_PARTNERS", "S", customerpartners_input, customerpartners_output, True, "partners")

        customerrelationships.Clear()
        customerrelationships_input.Clear()
        customerrelationships_output.Clear()
        Dim ic6 = CType(customerrelationships_input.AddNew, simplestring)
        ic6.content = kunnr
        ic6 = CType(customerrelationships_input.AddNew, simplestring)
        ic6.content = dictionary.GetItem("VKORG")
        ic6 = CType(customerrelationships_input.AddNew, simplestring)
        ic6.content = dictionary.GetItem("VTWKU")
        ic6 = CType(customerrelationships_input.AddNew, simplestring)
        ic6.content = dictionary.GetItem("SPAKU")
        ic6 = CType(customerrelationships_input.AddNew, simplestring)
        ic6.content = myuser.mycisconfig.relationships_default
        ' Relationships are requested only when a default relationship is configured, even if the
        ' section is in the layout.
        If check_layout_part("overview", "relationships") AndAlso myuser.mycisconfig.relationships_default <> "" Then ic.RfcRequest("CIS.CUSTOMER_RELATIONSHIPS", "S", customerrelationships_input, customerrelationships_output, True, "relationships")

        equipments.Clear()
        equipments_input.Clear()
        equipments_output.Clear()
        Dim ic7 = CType(equipments_input.AddNew(), simplestring)
        ic7.content = kunnr

        If check_layout_part("overview", "equipments") Then
            ' When MyEquipments returns True the add-on function and the tag "MyEquipments" are
            ' used instead of the standard equipment call.
            If MyEquipments() Then
                ic.RfcRequest("CISADDON.MYEQUIPMENTS", "S", equipments_input, equipments_output, True, "MyEquipments")
            Else
                ic.RfcRequest("CIS.EQUIPMENTS", "S", equipments_input, equipments_output, True, "equipments")
            End If
        End If

        customertext_input.Clear()
        customertext_output.Clear()
        Dim ic1b = CType(customertext_input.AddNew, simplestring)
        ic1b.content = kunnr
        ic1b = CType(customertext_input.AddNew, simplestring)
        ic1b.content = dictionary.GetItem("VKORG")
        ic1b = CType(customertext_input.AddNew, simplestring)
        ic1b.content = dictionary.GetItem("VTWKU")
        ic1b = CType(customertext_input.AddNew, simplestring)
        ic1b.content = dictionary.GetItem("SPAKU")
        If check_layout_part("overview", "texts") Then ic.RfcRequest("CIS.CUSTOMER_TEXTS", "S", customertext_input, customertext_output, True, "texts")

        ' Attachments are handled by build_customerattachments in two calls, this one before the
        ' batch and a second one after it with the flags swapped.
        If check_layout_part("overview", "attachments") Then
            build_customerattachments(True, False)
        Else
            attachments_input.Clear()
            attachments_output.Clear()
        End If


        consignments.Clear()
        consignments_input.Clear()
        consignments_output.Clear()
        Dim ic8 = CType(consignments_input.AddNew, simplestring)
        ic8.content = kunnr

        If check_layout_part("overview", "consignments") Then ic.RfcRequest("CIS.CUSTOMER_CONSIGNMENTS", "S", consignments_input, consignments_output, True, "consignments")

        customerhierarchy_view.Clear()
        customerhierarchy_all.Clear()
        customerhierarchy_input.Clear()
        customerhierarchy_output.Clear()


        ' Hierarchy input: customer number, the upper-cased hierarchy type from the dictionary,
        ' then "X" or empty depending on the customer_hierarchy_sub setting.
        Dim ss11 = CType(customerhierarchy_input.AddNew, simplestring)
        ss11.content = kunnr
        ss11 = CType(customerhierarchy_input.AddNew, simplestring)
        ss11.content = dictionary.GetItem("CONFIG_CUSTOMER_HIERARCHY").ToUpper

        ss11 = CType(customerhierarchy_input.AddNew, simplestring)
        If myuser.mycisconfig.customer_hierarchy_sub = True Then
            ss11.content = "X"
        Else
            ss11.content = ""
        End If

        If check_layout_part("overview", "customerhierarchy") Then
            ic.RfcRequest("CIS.CUSTOMER_HIERARCHY", "S", customerhierarchy_input, customerhierarchy_output, True, "customer_hierarchy")
        End If


        ' The leads request below is sent regardless of the layout and with an empty tag.
        leads.Clear()
        leads_input.Clear()
        leads_output.Clear()


#Disable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
#Disable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
        Dim minyear2 As String = ""
        Dim yearbegin2 As DateTime = Date.Today
        ' Leads look back ten calendar years: in year Y the start date is the text (Y - 10)
        ' followed by "0101".
        yearbegin2 = yearbegin2.AddYears(-10)
        minyear2 = yearbegin2.Year.ToString & "0101"
#Enable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
#Enable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
        Dim ss9 = CType(leads_input.AddNew, simplestring)
        ss9.content = kunnr
        ss9 = CType(leads_input.AddNew, simplestring)
        ' "G" selects leads only.
        ss9.content = "G" 'leadonly

        ss9 = CType(leads_input.AddNew, simplestring)
        If myuser.mycisconfig.inquiryvkorglist <> "" Then
            ss9.content = myuser.mycisconfig.inquiryvkorglist
        Else
            ss9.content = dictionary.GetItem("VKORG")
        End If

        ss9 = CType(leads_input.AddNew, simplestring)
        If myuser.mycisconfig.inquiryvtweglist <> "" Then
            ss9.content = myuser.mycisconfig.inquiryvtweglist
        Else
            ss9.content = dictionary.GetItem("VTWEG")
        End If

        ss9 = CType(leads_input.AddNew, simplestring)
        If myuser.mycisconfig.inquiryspartlist <> "" Then
            ss9.content = myuser.mycisconfig.inquiryspartlist
        Else
            ss9.content = dictionary.GetItem("SPART")
        End If

#Disable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
        ss9 = CType(leads_input.AddNew, simplestring)
        ss9.content = minyear2
#Enable Warning BC42105 ' Funktion hat nicht für alle Codepfade einen Wert zurückgegeben
        ss9 = CType(leads_input.AddNew, simplestring)
        'ab CIS Release 1.98 ist der Selektionstyp string bei der Anfragen-Abfrage vorbelegt 
        ss9.content = dictionary.GetItem("CONFIG_LEADS_INQUIRYTYPE")

        ss9 = CType(leads_input.AddNew, simplestring)
        ' A partner function is sent only when personnel-number selection for inquiries is on;
        ' otherwise the slot stays empty.
        If myuser.mycisconfig.pernrselection_inquiries Then
            ss9.content = myuser.mycisconfig.parvw_ve_default
        Else
            ss9.content = ""
        End If

        ic.RfcRequest("CIS.SALES_DOCUMENTS2", "S", leads_input, leads_output, True, "")

        ' Runs every request queued above in one batch; messages are collected in rfcmessages, and
        ' the outputs are only filled after this call.
        ic.RfcExecuteDeferredCalls(rfcmessages)

        ' kunnr_monitor stays empty until every build step has finished, so a run that stops part
        ' way leaves the customer marked as not loaded and it is read again next time.
        kunnr_monitor = ""
        sapkna1.read_sapdata(kunnr)

        ' Build steps read the outputs filled by the batch and must come after
        ' RfcExecuteDeferredCalls.
        build_location_button()
        build_allviqmel() 'complaints and notifications
        build_iwviqmel() 'complaints and notifications
        build_stats001()
        build_contacts()
        build_contracts()

        build_agreements()
        build_customerpartners()
        build_customerrelationships()
        build_equipments()
        build_Consignments()
        build_customer_hierarchy()
        build_customertexts()
        ' Second attachments call, now with the flags that build from the fetched data.
        build_customerattachments(False, True)

        ' The two lists are sorted only after they are built, as building fills them.
        sort_allviqmel()
        sort_iwviqmel()
        build_customer_additionalinfo()

        build_leads()

        ' Marks the customer as fully loaded, so the check at the start of this method skips the
        ' next request for it.
        kunnr_monitor = kunnr
        monitor_loaded = True
    End Sub

    ''' <summary>
    ''' Reloads only the complaint list, using the same inputs as read_monitor_data; a change to
    ''' that input list must be made in both places.
    ''' </summary>
    Public Sub complaints_update_list()
        viqmel_input.Clear()
        viqmel_output.Clear()
        If check_layout_part("overview", "complaints") Then
            Dim ss = CType(viqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.complaintvkorglist <> "" Then
                ss.content = myuser.mycisconfig.complaintvkorglist
            Else
                ss.content = dictionary.GetItem("VKORG")
            End If
            ss = CType(viqmel_input.AddNew, simplestring)

            If myuser.mycisconfig.complaintvtweglist <> "" Then
                ss.content = myuser.mycisconfig.complaintvtweglist
            Else
                ss.content = dictionary.GetItem("VTWEG")
            End If

            ss = CType(viqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.complaintspartlist <> "" Then
                ss.content = myuser.mycisconfig.complaintspartlist
            Else
                ss.content = dictionary.GetItem("SPART")
            End If

            ss = CType(viqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.complaintqmartlist <> "" Then
                ss.content = myuser.mycisconfig.complaintqmartlist
            Else
                ss.content = dictionary.GetItem("CONFIG_DEFAULT_QMART")
            End If

            Dim maxage As String = myuser.mycisconfig.complaintmaxage
            If maxage = "*" Then maxage = "1000"
            'Gets the last date for complaint

            If maxage = "" Then maxage = "36"
            Dim lastdate As Date = Date.Today
            lastdate = lastdate.AddMonths(CInt(maxage) * -1)
            Dim lastvalidviqmeldate As String = lastdate.ToString("yyyyMMdd")

            ss = CType(viqmel_input.AddNew, simplestring)
            ss.content = lastvalidviqmeldate

            ss = CType(viqmel_input.AddNew, simplestring)
            ss.content = kunnr
            ic.RfcRequest("CIS.COMPLAINTS", "S", viqmel_input, viqmel_output, True, "complaints")
        End If
        ' Runs only if something was queued; when the section is hidden the outputs stay empty and
        ' build_allviqmel builds from empty data.
        ic.RfcExecuteDeferredCalls(rfcmessages)
        build_allviqmel() 'Multilayout
    End Sub

    ''' <summary>
    ''' Reloads only the notification list, with the same inputs as the notification block in
    ''' read_monitor_data, which must be kept in step with it.
    ''' </summary>
    Public Sub notifications_update_list()
        iwviqmel_input.Clear()
        iwviqmel_output.Clear()

        If check_layout_part("overview", "notifications") Then

            Dim ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationvkorglist <> "" Then
                ss.content = myuser.mycisconfig.notificationvkorglist
            Else
                ss.content = dictionary.GetItem("VKORG")
            End If

            ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationvtweglist <> "" Then
                ss.content = myuser.mycisconfig.notificationvtweglist
            Else
                ss.content = dictionary.GetItem("VTWEG")
            End If

            ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationspartlist <> "" Then
                ss.content = myuser.mycisconfig.notificationspartlist
            Else
                ss.content = dictionary.GetItem("SPART")
            End If

            ss = CType(iwviqmel_input.AddNew, simplestring)
            If myuser.mycisconfig.notificationqmartlist <> "" Then
                ss.content = myuser.mycisconfig.notificationqmartlist
            Else
                ss.content = dictionary.GetItem("CONFIG_DEFAULT_IWART")
            End If

            Dim maxage As String = myuser.mycisconfig.notificationmaxage
            If maxage = "*" Then maxage = "1000"
            'Gets the last date for complaint
            If maxage = "" Then maxage = "36"

            Dim lastdate As Date = Date.Today
            lastdate = lastdate.AddMonths(CInt(maxage) * -1)
            Dim lastvalidviqmeldate As String = lastdate.ToString("yyyyMMdd")

            ss = CType(iwviqmel_input.AddNew, simplestring)
            ss.content = lastvalidviqmeldate

            ss = CType(iwviqmel_input.AddNew, simplestring)
            ss.content = kunnr
            ic.RfcRequest("CIS.COMPLAINTS", "S", iwviqmel_input, iwviqmel_output, True, "notifications")
        End If
        ' Executes the queued request, then rebuilds iwviqmel from the fresh output.
        ic.RfcExecuteDeferredCalls(rfcmessages)
        build_iwviqmel() 'Multilayout
    End Sub

    ''' <summary>
    ''' Each sort method orders its list in place with the comparer held in the matching *_sort
    ''' field.
    ''' </summary>
    Public Sub sort_contacts()

        contacts.Sort(contacts_sort)

    End Sub

    Public Sub sort_campaigns()

        campaigns.Sort(campaigns_sort)


    End Sub
    Public Sub sort_allcampaigns()

        allcampaigns.Sort(allcampaigns_sort)

    End Sub

    Public Sub sort_equipments()
        equipments.Sort(equipments_sort)
    End Sub


    ''' <summary>
    ''' Called after build_allviqmel, since that is where the list is filled.
    ''' </summary>
    Public Sub sort_allviqmel()
        allviqmel.Sort(allviqmel_sort)
    End Sub

    Public Sub sort_iwviqmel()
        iwviqmel.Sort(iwviqmel_sort)
    End Sub
    Public Sub sort_agreements()
        agreements.Sort(agreements_sort)
    End Sub


End Class
