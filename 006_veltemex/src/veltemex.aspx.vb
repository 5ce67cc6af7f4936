' Renders four ChartDirector charts from collections already loaded on the class (allknc1,
' materials, openitems2, allvisits) and hands each to the page as HTML in diagram_html. When there
' is data, each method follows the same sequence. It prepares the per-user folder
' RootPath\TempPath\charts\User, aggregates its collection into arrays, configures and renders the
' chart, saves a PNG named with the current tick count, then points diagram_html at that file
' through a relative URL and increments its own changelevel counter. Pixel sizes inside the chart
' are multiplied by CHARTFAC, while the img style keeps the base size. All four methods write the
' same diagram_html, so the method run last decides the markup.
Imports ChartDirector
Imports System.Drawing

Partial Public Class veltemex
    Inherits S10_veltemex
    'Public Const ChartDirectorRedistributeLicense As String = "YOUR-CHARTDIRECTOR-LICENSE-CODE"

    Sub RequestDiagramBalancePeriods()
        Dim gjahrcur As String = dictionary.GetItem("BALANCESGJAHR")
        Dim bukrs As String = dictionary.GetItem("BALANCESBUKRS")
        Dim gjahrpast As String
        ' An empty company code or year ends the method before any folder or image is made,
        ' leaving diagram_html and the changelevel counter unchanged.
        If bukrs = "" Then Exit Sub
        If gjahrcur = "" Then Exit Sub
        Dim path As String
        ' Backslashes in this path are swapped for the platform separator only when the file is
        ' saved. CreateDirectory returns normally when the folder already exists.
        path = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(path)
        Dim ticks As String
        ' The tick count puts a different number in each file name, so each call writes a new file
        ' instead of overwriting the previous chart.
        ticks = Date.Now.Ticks.ToString
        ' Twelve slots, one per period; slot 11 also absorbs periods 13 to 16 below.
        Dim umsavpast(11) As Double
        Dim umsavcur(11) As Double
        Dim labels(11) As String
        Dim gjahrcurtmp As Integer
        ' The previous year is derived arithmetically: a value N gives N-1. If gjahrcur does not
        ' parse as an integer, gjahrcurtmp stays 0 and gjahrpast becomes "-1".
        Int32.TryParse(gjahrcur, gjahrcurtmp)
        gjahrcurtmp -= 1
        gjahrpast = gjahrcurtmp.ToString
        For Each c1 As knc1 In allknc1
            If c1.gjahr = gjahrcur OrElse c1.gjahr = gjahrpast Then
                ' umsavperiod starts from the record's umsav and adds umxxs minus umxxh for each
                ' period; the running total is stored in umxxd.
                Dim umsavperiod As Decimal = c1.umsav
                Dim periodcounter As String
                Dim umsavnext As Decimal = 0.0
                For p As Integer = 1 To 16
                    Dim c1period As knc1period
                    c1period = ic.Create("knc1period")
                    c1period.period = p.ToString
                    ' The two-digit counter builds field names, e.g. p = 3 reads um03u, um03h and
                    ' um03s through ByName.
                    periodcounter = p.ToString("00")
                    c1period.umxxu = CDec(c1.ByName.Value("um" & periodcounter & "u"))
                    c1period.umxxh = CDec(c1.ByName.Value("um" & periodcounter & "h"))
                    c1period.umxxs = CDec(c1.ByName.Value("um" & periodcounter & "s"))
                    umsavperiod += c1period.umxxs - c1period.umxxh
                    c1period.umxxd = umsavperiod
                    ' Periods 13 to 16 are summed into umsavnext, and at p = 16 (after its own
                    ' value is added) the sum goes onto slot 11. Example: umxxu of 100 in period
                    ' 12 and 5, 0, 0, 10 in periods 13-16 gives slot 11 = 115.
                    If p > 12 Then
                        umsavnext += c1period.umxxu
                    End If
                    If p = 16 Then
                        If c1.gjahr = gjahrcur Then
                            umsavcur(11) += umsavnext
                        Else
                            If c1.gjahr = gjahrpast Then
                                umsavpast(11) += umsavnext
                            End If
                        End If
                    Else
                        ' Periods 1-12 are assigned, not added, so when several records share a
                        ' year the last one in allknc1 wins. Slot 11 is likewise reset at p = 12
                        ' before that record's periods 13-16 are added.
                        If p <= 12 Then
                            If c1.gjahr = gjahrcur Then
                                umsavcur(p - 1) = c1period.umxxu
                            Else
                                If c1.gjahr = gjahrpast Then
                                    umsavpast(p - 1) = c1period.umxxu
                                End If
                            End If
                            ' The x-axis labels are "1" to "12", without leading zeros.
                            labels(p - 1) = p.ToString("0")
                        End If
                    End If
                Next
            End If
        Next

        Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        ' The canvas scales with CHARTFAC, while the img tag below still displays it at 800x500
        ' CSS pixels.
        Dim c As XYChart = New XYChart(CHARTFAC * 800, CHARTFAC * 500, &HEEEEFF, &H0, 1)
        c.setRoundedFrame()
        c.setPlotArea(CHARTFAC * 80, CHARTFAC * 100, CHARTFAC * 650, CHARTFAC * 350, &HFFFFFF, -1, -1, &HC0C0C0, -1)
        c.addLegend(CHARTFAC * 100, CHARTFAC * 50, False, "Helvetica", CHARTFAC * 10).setBackground(&HFF000000)
        Dim t As TextBox
        t = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_VORJAHRESPERIODE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
        t.setBackground(&H5D9C)
        t.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
        c.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_PERIODE"), "Helvetica", CHARTFAC * 9)
        c.xAxis().setLabels(labels)
        c.xAxis().setLabelStep(1)
        c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        c.yAxis().setTickDensity(CHARTFAC * 25)
        c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ"), "Helvetica", CHARTFAC * 9)
        c.yAxis().setAutoScale(0.1, 0.1, 1)
        c.setColors2(&HFFFF0008, veltemex.colordictionary(myuser.style))
        ' Bars are drawn side by side: the previous year's dataset comes first and the current
        ' year second, each named by its year string for the legend.
        Dim layer As BarLayer = c.addBarLayer2(Chart.Side, 3)
        layer.addDataSet(umsavpast, &HC6CFFF, gjahrpast)
        layer.addDataSet(umsavcur, &H3A58FF, gjahrcur)
        layer.setLineWidth(2)
        Dim c1image As Image = c.makeImage()
        c1image.Save((path & "\diagram_" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), Drawing.Imaging.ImageFormat.Png)
        ' The URL uses forward slashes and the same TempPath, User and tick-based name as the
        ' saved file, so it points at that PNG.
        diagram_html = "<img alt='' style='width:800px; height:500px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & ticks & ".png" & "'>"
        diagram_balanceperiods_changelevel += 1
    End Sub
    Sub RequestDiagramMaterialsSales()
        Dim path As String
        path = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(path)
        Dim ticks As String
        ticks = Date.Now.Ticks.ToString
        Dim rowscount As Integer = 0
        Dim rowslimited As Integer = 0
        ' With no materials a static placeholder image is shown, and the changelevel still
        ' increases.
        If materials.Count <= 0 Then

            diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_materialssales_changelevel += 1
            Exit Sub
        End If
        ' The first pass counts items above 3 percent so the arrays can be sized; rowscount is
        ' counted alongside.
        For Each cmat As matnetwr In materials
            Dim netwrperc As Double = CDec(decparse(cmat.netwrperc))
            If netwrperc > 3 Then rowslimited += 1
            rowscount += 1
        Next
        ' An upper bound of rowslimited gives rowslimited + 1 slots: one per item above 3 percent
        ' plus a final shared slot.
        Dim data(rowslimited) As Double
        Dim labels(rowslimited) As String
        Dim index As Integer = 0
        For Each cmat As matnetwr In materials
            Dim netwrperc As Double = CDec(decparse(cmat.netwrperc))
            ' Items above 3 percent take the next slot in order; the rest are summed into the
            ' final slot under the REST label. If no item is 3 percent or less, that slot's label
            ' is never set.
            If netwrperc > 3 Then
                data(index) = netwrperc
                labels(index) = cmat.arktx
                index += 1
            Else
                data(rowslimited) += netwrperc
                labels(rowslimited) = ic.MessageText("TEXTSTRING_DIAGRAM_REST")
            End If
        Next
        ' Whatever the slots do not add up to is added to the final slot, so the pie totals 100.
        ' Example: 50, 30, 5 and small items 2 and 1 give data 50, 30, 5, 3; percRest is then 12
        ' and the final slot becomes 15.
        Dim percRest As Double = 100.0
        For Each percmat As Double In data
            percRest -= percmat
        Next
        data(rowslimited) += percRest
        Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        ' The pie chart.
        Dim c As PieChart = New PieChart(CHARTFAC * 800, CHARTFAC * 400, &HEEEEFF, &H0, 1)
        c.setRoundedFrame()
        c.setPieSize(CHARTFAC * 220, CHARTFAC * 200, CHARTFAC * 120)
        c.addLegend(CHARTFAC * 400, CHARTFAC * 80, True, "Helvetica", CHARTFAC * 10)
        c.setLabelStyle("Helvetica", CHARTFAC * 9)
        ' Slice labels show the share the chart computes per sector, not the stored values.
        c.setLabelFormat("{percent}%")

        ' Set the pie data
        c.setData(data, labels)

        ' Set the pie slice colors and use white to separate the slices (ie.
        ' 1-pixel thick)
        c.setColors2(&HFFFF0008, veltemex.colordictionary(myuser.style))
        c.setSectorStyle(6, &HFFFFFF, 1)
        Dim t As TextBox
        t = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_NETTOWERT_ANTEIL"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
        ' The title background takes the first entry of the same style palette used for the
        ' slices.
        t.setBackground(veltemex.colordictionary(myuser.style)(0))
        t.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
        Dim c1image As Image = c.makeImage()
        c1image.Save((path & "\diagram_" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), Drawing.Imaging.ImageFormat.Png)
        diagram_html = "<img alt='' style='width:800px; height:400px;'  src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & ticks & ".png" & "'>"
        diagram_materialssales_changelevel += 1
    End Sub

    Sub RequestDiagramOverdueItems()
        Dim path As String
        path = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(path)
        Dim ticks As String
        ticks = Date.Now.Ticks.ToString
        ' There are ten slots although the buckets use indexes 0 to 8. data(9) stays zero and
        ' labels(9) stays unset, matching the ten entries of colorarr.
        Dim data(9) As Double
        Dim labels(9) As String
        If openitems2.Count <= 0 Then
            diagram_html = "<img alt=''' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_overdueitems_changelevel += 1
            Exit Sub
        End If
        For Each itm As bsid In openitems2
            Dim ddd As Date = Date.Today
            ' Buckets are ranges that exclude the lower bound and include the upper: (0,8],
            ' (8,15], (15,30] up to (150,180], plus everything above 180. For example, duedays 20
            ' adds dmbtr to data(2), while items with duedays of zero or less land in no bucket.
            If itm.duedays <= 8 AndAlso itm.duedays > 0 Then
                data(0) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 15 AndAlso itm.duedays > 8 Then
                data(1) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 30 AndAlso itm.duedays > 15 Then
                data(2) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 60 AndAlso itm.duedays > 30 Then
                data(3) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 90 AndAlso itm.duedays > 60 Then
                data(4) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 120 AndAlso itm.duedays > 90 Then
                data(5) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 150 AndAlso itm.duedays > 120 Then
                data(6) += Convert.ToDouble(itm.dmbtr)
            End If
            If itm.duedays <= 180 AndAlso itm.duedays > 150 Then
                data(7) += Convert.ToDouble(itm.dmbtr)
            End If

            If itm.duedays > 180 Then
                data(8) += Convert.ToDouble(itm.dmbtr)
            End If
        Next
        ' The labels mirror the bucket bounds; the first and last use the BIS and UEBER message
        ' texts.
        labels(0) = ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 8 "
        labels(1) = "9 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 15 "
        labels(2) = "16 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 30 "
        labels(3) = "31 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 60 "
        labels(4) = "61 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 90 "
        labels(5) = "91 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 120 "
        labels(6) = "121 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 150 "
        labels(7) = "151 " & ic.MessageText("TEXTSTRING_DIAGRAM_BIS") & " 180 "
        labels(8) = ic.MessageText("TEXTSTRING_DIAGRAM_UEBER") & " 180 "
        Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        Dim c As XYChart = New XYChart(CHARTFAC * 800, CHARTFAC * 500, &HEEEEFF, &H0, 1)
        c.setRoundedFrame()
        c.setPlotArea(CHARTFAC * 80, CHARTFAC * 65, CHARTFAC * 650, CHARTFAC * 370, &HFFFFFF, -1, -1, &HC0C0C0, -1)
        c.addLegend(CHARTFAC * 80, CHARTFAC * 22, False, "Helvetica", CHARTFAC * 9).setBackground(&HFF000000)
        Dim t As TextBox
        t = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_OPENITEMS_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
        t.setBackground(veltemex.colordictionary(myuser.style)(0))
        t.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
        c.setColors2(&HFFFF0008, veltemex.colordictionary(myuser.style))
        c.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_OPENITEMS_X"), "Helvetica", CHARTFAC * 11)
        c.yAxis().setTickDensity(CHARTFAC * 25)
        c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_OPENITEMS_Y"), "Helvetica", CHARTFAC * 11)
        c.xAxis().setLabels(labels)
        c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        ' addBarLayer takes one color per bar: bars 0-1 share a color, then 2-4, 5-6 and 7-9.
        Dim colorarr(9) As Integer
        colorarr(0) = &H7F0E
        colorarr(1) = &H7F0E
        colorarr(2) = &HFFF0A0
        colorarr(3) = &HFFF0A0
        colorarr(4) = &HFFF0A0
        colorarr(5) = &HFFF8E56
        colorarr(6) = &HFFF8E56
        colorarr(7) = &HFFF1000
        colorarr(8) = &HFFF1000
        colorarr(9) = &HFFF1000
        c.addBarLayer(data, colorarr)
        Dim c1image As Image = c.makeImage()
        c1image.Save((path & "\diagram_" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), Drawing.Imaging.ImageFormat.Png)
        diagram_html = "<img alt='' style='width:800px; height:500px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & ticks & ".png" & "'>"
        diagram_overdueitems_changelevel += 1
    End Sub
    Sub RequestDiagramVisitsTimetable()
        ' diagram_html is cleared first, so with no visits the page gets empty markup and, unlike
        ' the other diagrams, the changelevel does not increase.
        diagram_html = ""
        If allvisits.Count = 0 Then Exit Sub

        Dim path As String
        path = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(path)
        Dim ticks As String
        ticks = Date.Now.Ticks.ToString
        ' TIME and labels hold one entry per visit in allvisits order. That order is also the row
        ' index used when building DataForVisit.
        Dim TIME(allvisits.Count - 1) As Date, labels(allvisits.Count - 1) As String
        Chart.CTime(TIME)
        ' minVDate and maxVDate start at the opposite extremes, so the first visit sets both.
        Dim l As Integer, minVDate As Date = Date.MaxValue, maxVDate As Date = Date.MinValue
        l = 0
        For Each v As customervisit In allvisits
            TIME(l) = v.vdate
            If TIME(l) < minVDate Then
                minVDate = TIME(l)
            End If
            If TIME(l) > maxVDate Then
                maxVDate = TIME(l)
            End If
            labels(l) = v.ktext & "   "
            l += 1
        Next
        ' The date scale is padded by 15 percent of the visit span on each side: a span of 100
        ' days adds 15 days before the earliest and after the latest visit, and when all visits
        ' share one date there is no padding.
        Dim secdays As Integer = (maxVDate - minVDate).Days
        secdays = CInt(secdays * 0.15)
        Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        ' The height is 150 plus 30 per visit, scaled by CHARTFAC; the img height below uses the
        ' unscaled sum, e.g. 4 visits give 270px.
        Dim c As XYChart = New XYChart(CHARTFAC * 950, CHARTFAC * 150 + CHARTFAC * 30 * allvisits.Count, &HEEEEFF, &H0, 1)
        c.setRoundedFrame()
        Dim t As TextBox
        t = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_VISITS_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
        t.setBackground(veltemex.colordictionary(myuser.style)(0))
        t.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
        c.setColors2(&HFFFF0008, veltemex.colordictionary(myuser.style))
        Dim a2 As PlotArea = c.setPlotArea(CHARTFAC * 250, CHARTFAC * 140, CHARTFAC * 650, CHARTFAC * 30 * allvisits.Count, &HFFFFFF, &HEEEEEE, &HFFFF0001, &HC0C0C0, &HC0C0C0)
        a2.setGridWidth(2, 1, 1, 1)
        ' After swapXY the x axis runs vertically with one row per visit, and the y axis carries
        ' the dates horizontally.
        c.swapXY()
        c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 10)
        c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 10)
        ' Add a scatter layer to the chart
        Dim yaxisDate As Axis = c.yAxis()
        yaxisDate.setDateScale(minVDate.AddDays(-secdays), maxVDate.AddDays(secdays), 604800)
        ' Labels at the start of a year show year and month; other month starts show only the
        ' month after a dash.
        c.yAxis().setMultiFormat(Chart.StartOfYearFilter(), "<*font=Helvetica*>{value|yyyy mmm}", Chart.StartOfMonthFilter(), "-{value|mmm}")
        c.setYAxisOnRight()

        c.xAxis().setLabels(labels)

        ' setReverse flips the row order of the visit axis.
        c.xAxis().setReverse()

        ' Ticks sit half a row away from the labels, so they fall between visit rows.
        c.xAxis().setTickOffset(0.5)

        ' A labelled mark is drawn at today's date on the date axis.
        c.yAxis().addMark(Chart.CTime(Date.Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)

        Dim DataForVisit As New Dictionary(Of String, Dictionary(Of Integer, DateTime))
        Dim VisitSymbols As New Dictionary(Of String, Integer)
        Dim symbolarr(8) As Integer, symbolcounter As Integer
        symbolarr(0) = Chart.CrossShape()
        symbolarr(1) = Chart.Cross2Shape()
        symbolarr(2) = 4
        symbolarr(3) = 3
        symbolarr(4) = 17
        symbolarr(5) = 1
        symbolarr(6) = 6
        symbolarr(7) = 6
        symbolarr(8) = 6
        Dim allcolors As New ArrayList
        ' Colors come from the KnownColor values 28 through 167, in enum order. Each visit group
        ' takes the next one, so the number of groups must stay within this list.
        For Each kcolor As KnownColor In System.Enum.GetValues(GetType(KnownColor))
            If ((kcolor > 27) And (kcolor < 168)) Then
                allcolors.Add(Drawing.Color.FromKnownColor(kcolor))
            End If
        Next
        ' Blank and "000" codes both use symbol 1; a "000" code listed in visits_ktaer_tab
        ' overrides that entry.
        VisitSymbols("") = 1
        VisitSymbols("000") = 1

        symbolcounter = 0
        ' Non-empty codes get symbols in table order, wrapping after the ninth, so the tenth code
        ' reuses symbolarr(0). Every visit's ktaer must end up as a key here, because the lookup
        ' in addScatterLayer uses the indexer.
        For Each VT1T As tvc1t In visits_ktaer_tab
            If VT1T.ktaer <> "" Then
                VisitSymbols(VT1T.ktaer) = symbolarr(symbolcounter)
                symbolcounter += 1
                If symbolcounter > 8 Then
                    symbolcounter = 0
                End If
            End If
        Next
        Dim recordcounter As Integer = 0
        ' Visits are grouped by ktaer; each inner entry maps the visit's position in allvisits,
        ' which is its row on the vertical axis, to its date.
        For Each Visit As customervisit In allvisits
            If DataForVisit.ContainsKey(Visit.ktaer) Then
                DataForVisit(Visit.ktaer).Add(recordcounter, Visit.vdate)
            Else
                DataForVisit.Add(Visit.ktaer, New Dictionary(Of Integer, DateTime))
                DataForVisit(Visit.ktaer).Add(recordcounter, Visit.vdate)
            End If
            recordcounter += 1
        Next
        Dim listkeys As New List(Of String)(DataForVisit.Keys)
        Dim keyscounter As Integer = 0
        For Each akey As String In listkeys


            ' Both arrays get one slot per visit of the group; the loop below increments the
            ' counter before writing, so it starts below the first index.
            Dim listdatesArr(DataForVisit(akey).Count - 1) As Double
            Dim valuesarr(DataForVisit(akey).Count - 1) As Date
            Dim avdatscounter As Integer = -1
            ' listdatesArr receives the row positions as x values and valuesarr the dates as y
            ' values, in the order the visits were added.
            For Each avd As KeyValuePair(Of Integer, Date) In DataForVisit(akey)
                avdatscounter += 1
                listdatesArr(avdatscounter) = avd.Key
                valuesarr(avdatscounter) = avd.Value
            Next
            Dim vtextfit As String = ""
            ' The legend text is the vtext of the last table entry with this code, or the
            ' TEXT_OHNE_ERGEBNIS message when none matches or its vtext is empty.
            For Each visittextrec As tvc1t In visits_ktaer_tab
                If visittextrec.ktaer = akey Then
                    vtextfit = visittextrec.vtext
                End If
            Next
            If vtextfit = "" Then vtextfit = ic.MessageText("TEXT_OHNE_ERGEBNIS")
            Dim CurrentColor As Drawing.Color = allcolors(keyscounter)
            Dim CurrentColorLong As Integer = Drawing.ColorTranslator.ToWin32(CurrentColor)
            ' Scatter points are left out of the image map, so only the axis labels become hover
            ' areas below.
            c.addScatterLayer(listdatesArr, Chart.CTime(valuesarr), vtextfit, VisitSymbols(akey), CHARTFAC * 8, CurrentColorLong).setHTMLImageMap("{disable}")


            keyscounter += 1
        Next

        ' The box-whisker layer gets no data. Its width is 4/5 of 200 units divided by the number
        ' of rows, e.g. CHARTFAC 1 and 4 visits give Int(160 / 4) = 40.
        Dim b1 As BoxWhiskerLayer = c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        b1.setBorderColor(&HFFFF0007)
        b1.setDataWidth(Int((CHARTFAC * 200 * 4) / 5 / (UBound(labels) + 1)))

        Dim b1e As LegendBox = c.addLegend2(CHARTFAC * 250, CHARTFAC * 50, -2, "Helvetica", CHARTFAC * 9)
        b1e.setBackground(&HFF000000)
        Dim c1image As Image = c.makeImage()

        ' The image map is read after makeImage has laid the chart out. Each x-axis label becomes
        ' an area whose title shows the label text, linked to the img through usemap
        ' '#myimagemap'.
        Dim htmlmassive As String = c.xAxis().getHTMLImageMap("", "", "title='{value}' onclick='' ")
        c1image.Save((path & "\visits_diagram" & ticks & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), Drawing.Imaging.ImageFormat.Png)
        diagram_html = "<img  usemap='#myimagemap' alt='' style='width:950px; height:" & (150 + 30 * allvisits.Count) & "px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/visits_diagram" & ticks & ".png" & "'>"
        diagram_html += "<map  name='myimagemap'>"
        diagram_html += htmlmassive
        diagram_html += "</map>"
        ' The counter is incremented only on this full path, after the image, the image tag and
        ' the map markup are all in place.
        diagram_visitstimetable_changelevel += 1
    End Sub

End Class
