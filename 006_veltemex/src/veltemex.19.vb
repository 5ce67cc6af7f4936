' Draws four per-user PNG charts with ChartDirector and publishes each as an HTML img fragment in
' diagram_html. Two plot order value against creation date, for orders and for neworders. The
' other two plot each offer's validity date on its own row, for offers and for newoffers. Each
' method makes a per-user folder under the session temp path, names the file from the current tick
' count, draws with sizes multiplied by CHARTFAC, saves the PNG and points the tag at the matching
' relative URL. With too little data it shows a fixed placeholder instead. All four write the same
' diagram_html, so it holds only the latest call's result, and each bumps its own change-level
' counter on both branches.
Imports System.IO
Imports System.Drawing

Partial Public Class veltemex
    Inherits S10_veltemex

    'Public Const ChartDirectorRedistributeLicense As String = "CHARTDIRECTOR-LICENSE-CODE"

    Sub RequestDiagramOrdersTimetable()
        ' The path uses backslashes here and is converted to the platform separator only at save
        ' time. The img src below rebuilds the same location from TempPath and User with forward
        ' slashes, so the two must stay in step.
        Dim path As String = ic.Session().RootPath + "\" + ic.Session().TempPath + "\charts\" & ic.Session.User
        ' CreateDirectory returns quietly when the folder already exists, so it can run on every
        ' call.
        Directory.CreateDirectory(path)
        ' The tick count gives each call its own file name. Files from earlier calls are left in
        ' the folder.
        Dim filename As String = DateTime.Now.Ticks.ToString()
        ' Any non-empty list is charted, even a single order; the offer charts need at least two
        ' entries.
        If orders.Count > 0 Then
            ' The bound is the upper index, so these arrays hold one slot per order.
            Dim dates(orders.Count - 1) As DateTime
            Dim vals(orders.Count - 1) As Double
            Dim zi As Integer = 0
            ' List order does not matter for a scatter plot: each point is placed by erdat on x
            ' and netwr on y.
            For Each o As order In orders
                dates(zi) = o.erdat
                vals(zi) = o.netwr
                zi += 1
            Next
            ' The license code is set before any chart object is created.
            ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
            ' The canvas is 800 by 500 times CHARTFAC, so CHARTFAC 2 gives a 1600 by 1000 bitmap.
            ' The img tag below keeps 800 by 500, so the browser scales the bitmap to that size.
            Dim stand_c As ChartDirector.XYChart = New ChartDirector.XYChart(CHARTFAC * 800, CHARTFAC * 500, &HEEEEFF, &H0, 1)
            stand_c.setRoundedFrame()
            ' Day-start ticks get the full date format, and the month-start filter with its short
            ' format forms a second label rule.
            stand_c.xAxis().setMultiFormat(ChartDirector.Chart.StartOfDayFilter(), "<*font=Helvetica*>{value|dd mmm yyyy}", ChartDirector.Chart.StartOfMonthFilter(), "-{value|mmm}")
            stand_c.setPlotArea(CHARTFAC * 80, CHARTFAC * 60, CHARTFAC * 650, CHARTFAC * 400, &HFFFFFF, -1, -1, &HC0C0C0, -1)
            stand_c.addLegend(CHARTFAC * 100, CHARTFAC * 50, False, "Helvetica", CHARTFAC * 10).setBackground(&HFF000000)
            Dim title1 = stand_c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
            ' The first colour of the user's style palette shades the title bar; the same palette
            ' goes to setColors2 below.
            title1.setBackground(colordictionary(myuser.style)(0))
            title1.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
            stand_c.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLEX"), "Helvetica", CHARTFAC * 11)
            stand_c.setColors2(&HFFFF0008, colordictionary(myuser.style))
            stand_c.xAxis().setLabelStep(1)
            stand_c.yAxis().setTickDensity(25)
            stand_c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLEY"), "Helvetica", CHARTFAC * 11)
            ' Leaves 10% headroom at both ends of the value axis, and a zero affinity of 1 keeps
            ' zero on the scale.
            stand_c.yAxis().setAutoScale(0.1, 0.1, 1)
            stand_c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            ' CTime turns the DateTime array into chart time values, because the chart's axes do
            ' not take DateTime directly.
            Dim layer = stand_c.addScatterLayer(ChartDirector.Chart.CTime(dates), vals, Nothing, 17, CHARTFAC * 11, &HFF9933)
            Dim bitmap1 As Image = stand_c.makeImage()
            ' Replacing backslashes with the platform separator lets the same path string work on
            ' systems that use forward slashes.
            bitmap1.Save((path & "\diagram_" & filename & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            ' The tag points three levels up and then into the same TempPath/charts/User folder
            ' the file was saved to.
            diagram_html = "<img alt=''  style='width:800px; height:500px;' src='../../../" + ic.Session.TempPath + "/charts/" & ic.Session.User + "/diagram_" & filename & ".png'>"
            ' The counter is bumped on both branches, so every call changes it once, chart or
            ' placeholder.
            diagram_orderstimetable_changelevel += 1
        Else
            ' Placeholder shown when there are no orders; no file is written.
            diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_orderstimetable_changelevel += 1
        End If
    End Sub
    Sub RequestDiagramNewOrders()
        Dim path As String = ic.Session().RootPath + "\" + ic.Session().TempPath + "\charts\" & ic.Session.User
        Directory.CreateDirectory(path)
        Dim filename As String = DateTime.Now.Ticks.ToString()
        If neworders.Count > 0 Then
            Dim dates(neworders.Count - 1) As DateTime
            Dim vals(neworders.Count - 1) As Double
            Dim zi As Integer = 0
            ' The loop overwrites waerk on every pass, so it ends with the last order's currency;
            ' that single value is appended to the y-axis title.
            Dim waerk As String = ""

            For Each o As order In neworders
                dates(zi) = o.erdat
                vals(zi) = o.netwr
                zi += 1
                waerk = o.waerk
            Next
            ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
            ' Same layout as the orders timetable, but 450 high; the img tag below uses the
            ' matching unscaled 800 by 450.
            Dim stand_c As ChartDirector.XYChart = New ChartDirector.XYChart(CHARTFAC * 800, CHARTFAC * 450, &HEEEEFF, &H0, 1)
            ' Only the day-start label rule is set here.
            stand_c.xAxis().setMultiFormat(ChartDirector.Chart.StartOfDayFilter(), "<*font=Helvetica*>{value|dd mmm yyyy}")
            stand_c.yAxis().setTickDensity(25)
            stand_c.setRoundedFrame()
            stand_c.setPlotArea(CHARTFAC * 80, CHARTFAC * 50, CHARTFAC * 650, CHARTFAC * 350, &HFFFFFF, -1, -1, &HC0C0C0, -1)
            stand_c.addLegend(CHARTFAC * 100, CHARTFAC * 50, False, "Helvetica", CHARTFAC * 10).setBackground(&HFF000000)
            Dim title1 = stand_c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
            title1.setBackground(colordictionary(myuser.style)(0))
            title1.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
            stand_c.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLEX"), "Helvetica", CHARTFAC * 10)
            stand_c.setColors2(&HFFFF0008, colordictionary(myuser.style))
            stand_c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_ORDERS_TIMETABLE_TITLEY") + " " + waerk, "Helvetica", CHARTFAC * 10)
            stand_c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            Dim layer = stand_c.addScatterLayer(ChartDirector.Chart.CTime(dates), vals, Nothing, 17, CHARTFAC * 11, 24472)
            ' This call comes after the one above, so this CHARTFAC-scaled spacing is the one left
            ' in effect.
            stand_c.yAxis().setTickDensity(CHARTFAC * 25)
            Dim bitmap1 As Image = stand_c.makeImage()
            bitmap1.Save((path & "\diagram_" & filename & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            diagram_html = "<img alt=''  style='width:800px; height:450px;' src='../../../" + ic.Session.TempPath + "/charts/" & ic.Session.User + "/diagram_" & filename & ".png'>"
            ' This method bumps its own counter, not the orders timetable's.
            diagram_neworders_changelevel += 1
        Else
            diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_neworders_changelevel += 1
        End If
    End Sub


    Sub RequestDiagramOffersTimetable()
        Dim path As String = ic.Session().RootPath + "\" + ic.Session().TempPath + "\charts\" & ic.Session.User
        Directory.CreateDirectory(path)
        ' At least two offers are needed; a single offer falls to the placeholder branch.
        If offers.Count > 1 Then
            Dim filename As String = DateTime.Now.Ticks.ToString()
            ' dates feeds the min/max range below; values holds one row label per offer, in list
            ' order.
            Dim dates(offers.Count - 1) As DateTime
            Dim values(offers.Count - 1) As String

            Dim actiontime As Double() = ChartDirector.Chart.CTime(dates)
            ' The range starts inverted, so the first in-range date replaces both ends.
            Dim mindate As DateTime = DateTime.MaxValue 'min validity
            Dim maxdate As DateTime = DateTime.MinValue ' max validity
            Dim zi As Integer = 0
            For Each quot As order In offers
                dates(zi) = quot.bnddt 'validity
                If dates(zi) < mindate Then
                    ' Only dates after year 1800 may lower the start and only dates before 2100
                    ' may raise the end, so dates outside that window never widen the axis.
                    If dates(zi).Year > 1800 Then mindate = dates(zi)
                End If
                If dates(zi) > maxdate Then
                    If dates(zi).Year < 2100 Then maxdate = dates(zi)
                End If
                ' The row label is the offer's vbeln with three trailing spaces, which keeps it
                ' apart from the plot edge.
                values(zi) = quot.vbeln & "   "
                zi += 1
            Next
            Dim daysdiff As Integer = (maxdate - mindate).Days
            ' The padding is 15% of the span, rounded back to whole days. For example, a 40-day
            ' span gives 6 days added at each end.
            daysdiff = daysdiff * 0.15
            ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
            ' The height grows by 30 per offer on top of a 150 base. For example, 5 offers give
            ' 300 before scaling.
            Dim stand_c As ChartDirector.XYChart = New ChartDirector.XYChart(CHARTFAC * 950, CHARTFAC * 150 + CHARTFAC * 30 * offers.Count, &HEEEEFF, &H0, 1)
            Dim title1 As ChartDirector.TextBox = stand_c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_OFFERS_VALIDUNTIL_TITLE"), "Helvetica", CHARTFAC * 10, &HFFFFFF)
            stand_c.setColors2(&HFFFF0008, colordictionary(myuser.style))
            title1.setBackground(colordictionary(myuser.style)(0))
            title1.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
            ' The plot area is 30 units tall per offer, so each offer gets one row of equal
            ' height.
            Dim plotarea_grau As ChartDirector.PlotArea = stand_c.setPlotArea(CHARTFAC * 250, CHARTFAC * 100, CHARTFAC * 650, CHARTFAC * 30 * offers.Count, &HFFFFFF, &HEEEEEE, &HFFFF0001, &HC0C0C0, &HC0C0C0)
            plotarea_grau.setGridWidth(2, 1, 1, 1)
            ' After the swap, the x axis runs vertically with the offer labels, and the y axis
            ' runs horizontally as the date scale.
            stand_c.swapXY()
            Dim y As ChartDirector.Axis = stand_c.yAxis()
            y.setDateScale(mindate.AddDays(-daysdiff), maxdate.AddDays(daysdiff))
            stand_c.yAxis().setMultiFormat(ChartDirector.Chart.AllPassFilter(), "<*font=Helvetica*>{value|yyyy mmm dd}")
            stand_c.setYAxisOnRight()
            ' The labels are indexed 0 to Count-1, matching the z index used for the markers
            ' below. Reversing the axis puts the first offer at the top.
            stand_c.xAxis().setLabels(values)
            stand_c.xAxis().setReverse() 'true
            stand_c.xAxis().setTickOffset(0.5)
            ' A red line at today's date is labelled with the localized text, so validities can be
            ' read as past or future.
            stand_c.yAxis().addMark(ChartDirector.Chart.CTime(DateAndTime.Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)

            ' om2 groups offers by auart, mapping each offer's row index to its validity date, so
            ' each type becomes its own layer and legend entry.
            Dim om2 As New Dictionary(Of String, Dictionary(Of Integer, DateTime))
            ' Known type codes get fixed marker shapes, and the empty code and "000" share one.
            Dim shaped As New Dictionary(Of String, Integer)
            shaped("AG") = ChartDirector.Chart.CrossShape
            shaped("002") = ChartDirector.Chart.Cross2Shape
            shaped("003") = 4
            shaped("004") = 3
            shaped("005") = 17
            shaped("006") = 1
            shaped("") = 1
            shaped("000") = 1
            shaped("007") = 6
            shaped("008") = 6
            shaped("009") = 6
            Dim z As Integer = 0
            Dim autonumber As Integer = 2
            For Each au As order In offers
                ' z counts the same offers list in the same order as the label loop, so the stored
                ' key is the offer's row on the axis.
                If om2.ContainsKey(au.auart) Then
                    om2(au.auart).Add(z, au.bnddt)
                Else
                    om2.Add(au.auart, New Dictionary(Of Integer, DateTime))
                    om2(au.auart).Add(z, au.bnddt)
                End If
                If Not shaped.ContainsKey(au.auart) Then
                    ' For an unseen type, padding and then CInt gives back the plain number. The
                    ' first new type gets shape 2, the next 3, and so on.
                    shaped(au.auart) = CInt(autonumber.ToString.PadLeft(3, "0"c))
                    autonumber += 1
                End If
                z += 1
            Next
            ' The keys are copied to a list before looping over the types.
            Dim liste As List(Of String) = New List(Of String)(om2.Keys)
            For Each k1 As String In liste
                ' Each array gets Count+1 slots. Because t2 is incremented before the write,
                ' entries fill slots 1 to Count and slot 0 keeps 0 and the default DateTime.
                Dim valuesx(om2(k1).Count) As Double
                Dim datesx(om2(k1).Count) As DateTime
                Dim t2 As Integer = 0
                For Each po As KeyValuePair(Of Integer, DateTime) In om2(k1)
                    t2 += 1
                    valuesx(t2) = po.Key
                    datesx(t2) = po.Value
                Next
                Dim quot As New order
                quot.auart = k1
                ' The x values are row indices and the y values are validity times, so each marker
                ' lands on its offer's row at its date. Its legend text is the type code.
                Dim x = stand_c.addScatterLayer(valuesx, ChartDirector.Chart.CTime(datesx), k1, shaped(k1), CHARTFAC * 8, &H4784FF)
                ' Image-map areas are turned off for the marker layers, so the map below comes
                ' only from the axis labels.
                x.setHTMLImageMap("{disable}")
            Next
            Dim layer1 As ChartDirector.BoxWhiskerLayer = stand_c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing)
            layer1.setBorderColor(&HFFFF0007)
            ' The width is 4/5 of 200 split over the offer count. For example, CHARTFAC 1 and 10
            ' offers give Int(160 / 10) = 16.
            layer1.setDataWidth(Int(CHARTFAC * 200 * 4 / 5 / (UBound(values) + 1)))
            Dim legend1 As ChartDirector.LegendBox = stand_c.addLegend2(CHARTFAC * 250, CHARTFAC * 50, -2, "Helvetica", CHARTFAC * 8)
            legend1.setBackground(&HFF000000)

            stand_c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.setRoundedFrame()
            Dim bitmap1 As Image = stand_c.makeImage()
            ' Builds area tags for the row labels; clicking a label shows its text in an alert.
            Dim ImgHTMLMap As String = stand_c.xAxis().getHTMLImageMap("", "", "title='{value}' onclick='alert(this.title);' ")
            bitmap1.Save((path & "\diagram_" & filename & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            ' The tag height repeats the canvas formula without CHARTFAC, so the browser scales a
            ' larger bitmap down to this size.
            diagram_html = "<img  usemap='#myimagemap' alt='' style='width:950px; height:" & CStr(150 + 30 * offers.Count) & "px;' src='../../../" + ic.Session.TempPath + "/charts/" & ic.Session.User & "/diagram_" & filename & ".png'>"
            ' The map name matches the usemap reference on the img tag above.
            diagram_html = diagram_html & "<map  name='myimagemap'>"
            diagram_html = diagram_html & ImgHTMLMap
            diagram_html = diagram_html & "</map>"
            ' Bumped on both branches, like the other diagram counters.
            diagram_offerstimetable_changelevel += 1
        Else
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_offerstimetable_changelevel += 1
        End If
    End Sub
    Sub RequestDiagramNewoffers()
        Dim path As String = ic.Session().RootPath + "\" + ic.Session().TempPath + "\charts\" & ic.Session.User
        Directory.CreateDirectory(path)
        ' Same steps as the offers timetable, but over newoffers; it also needs at least two
        ' entries.
        If newoffers.Count > 1 Then
            Dim filename As String = DateTime.Now.Ticks.ToString()
            Dim dates(newoffers.Count - 1) As DateTime
            Dim values(newoffers.Count - 1) As String

            Dim actiontime As Double() = ChartDirector.Chart.CTime(dates)
            Dim mindate As DateTime = DateTime.MaxValue 'min validity
            Dim maxdate As DateTime = DateTime.MinValue ' max validity
            Dim zi As Integer = 0
            For Each quot As order In newoffers
                dates(zi) = quot.bnddt 'validity
                If dates(zi) < mindate Then
                    ' Same year window as the offers chart: only years after 1800 set the start
                    ' and only years before 2100 set the end.
                    If dates(zi).Year > 1800 Then mindate = dates(zi)
                End If
                If dates(zi) > maxdate Then
                    If dates(zi).Year < 2100 Then maxdate = dates(zi)
                End If
                values(zi) = quot.vbeln & "   "
                zi += 1
            Next
            Dim daysdiff As Integer = (maxdate - mindate).Days
            ' 15% padding on each side, rounded to whole days; for example, a 20-day span gives 3
            ' days.
            daysdiff = daysdiff * 0.15
            ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
            ' The height is 150 plus 30 per new offer, all scaled by CHARTFAC.
            Dim stand_c As ChartDirector.XYChart = New ChartDirector.XYChart(CHARTFAC * 950, CHARTFAC * 150 + CHARTFAC * 30 * newoffers.Count, &HEEEEFF, &H0, 1)
            Dim title1 As ChartDirector.TextBox = stand_c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_OFFERS_VALIDUNTIL_TITLE"), "Helvetica", CHARTFAC * 10, &HFFFFFF)
            stand_c.setColors2(&HFFFF0008, colordictionary(myuser.style))
            title1.setBackground(colordictionary(myuser.style)(0))
            title1.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)
            Dim plotarea_grau As ChartDirector.PlotArea = stand_c.setPlotArea(CHARTFAC * 250, CHARTFAC * 100, CHARTFAC * 650, CHARTFAC * 30 * newoffers.Count, &HFFFFFF, &HEEEEEE, &HFFFF0001, &HC0C0C0, &HC0C0C0)
            plotarea_grau.setGridWidth(2, 1, 1, 1)
            stand_c.swapXY()
            Dim y As ChartDirector.Axis = stand_c.yAxis()
            y.setDateScale(mindate.AddDays(-daysdiff), maxdate.AddDays(daysdiff))
            stand_c.yAxis().setMultiFormat(ChartDirector.Chart.AllPassFilter(), "<*font=Helvetica*>{value|yyyy mmm dd}")
            stand_c.setYAxisOnRight()
            stand_c.xAxis().setLabels(values)
            stand_c.xAxis().setReverse() 'true
            stand_c.xAxis().setTickOffset(0.5)
            stand_c.yAxis().addMark(ChartDirector.Chart.CTime(DateAndTime.Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)

            Dim om2 As New Dictionary(Of String, Dictionary(Of Integer, DateTime))
            Dim shaped As New Dictionary(Of String, Integer)
            shaped("AG") = ChartDirector.Chart.CrossShape
            shaped("002") = ChartDirector.Chart.Cross2Shape
            shaped("003") = 4
            shaped("004") = 3
            shaped("005") = 17
            shaped("006") = 1
            shaped("") = 1
            shaped("000") = 1
            shaped("007") = 6
            shaped("008") = 6
            shaped("009") = 6
            Dim z As Integer = 0
            Dim autonumber As Integer = 2
            ' Row indices count newoffers in the same order as the labels, so markers line up with
            ' their vbeln rows.
            For Each au As order In newoffers
                If om2.ContainsKey(au.auart) Then
                    om2(au.auart).Add(z, au.bnddt)
                Else
                    om2.Add(au.auart, New Dictionary(Of Integer, DateTime))
                    om2(au.auart).Add(z, au.bnddt)
                End If
                If Not shaped.ContainsKey(au.auart) Then
                    ' Unseen types take shape numbers from 2 upward, one per new type.
                    shaped(au.auart) = CInt(autonumber.ToString.PadLeft(3, "0"c))
                    autonumber += 1
                End If
                z += 1
            Next
            Dim liste As List(Of String) = New List(Of String)(om2.Keys)
            For Each k1 As String In liste
                ' Slot 0 keeps its defaults while entries fill slots 1 to Count, as in the offers
                ' chart.
                Dim valuesx(om2(k1).Count) As Double
                Dim datesx(om2(k1).Count) As DateTime
                Dim t2 As Integer = 0
                For Each po As KeyValuePair(Of Integer, DateTime) In om2(k1)
                    t2 += 1
                    valuesx(t2) = po.Key
                    datesx(t2) = po.Value
                Next
                Dim quot As New order
                quot.auart = k1
                Dim x = stand_c.addScatterLayer(valuesx, ChartDirector.Chart.CTime(datesx), k1, shaped(k1), CHARTFAC * 8, &H4784FF)
                x.setHTMLImageMap("{disable}")
            Next
            Dim layer1 As ChartDirector.BoxWhiskerLayer = stand_c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing)
            layer1.setBorderColor(&HFFFF0007)
            layer1.setDataWidth(Int(CHARTFAC * 200 * 4 / 5 / (UBound(values) + 1)))
            Dim legend1 As ChartDirector.LegendBox = stand_c.addLegend2(CHARTFAC * 250, CHARTFAC * 50, -2, "Helvetica", CHARTFAC * 8)
            legend1.setBackground(&HFF000000)

            stand_c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
            stand_c.setRoundedFrame()
            Dim bitmap1 As Image = stand_c.makeImage()
            ' Area tags come from the row labels only, since the marker layers have their maps
            ' disabled.
            Dim ImgHTMLMap As String = stand_c.xAxis().getHTMLImageMap("", "", "title='{value}' onclick='alert(this.title);' ")
            bitmap1.Save((path & "\diagram_" & filename & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            ' The unscaled height formula must match the canvas formula above so the image keeps
            ' its proportions.
            diagram_html = "<img  usemap='#myimagemap' alt='' style='width:950px; height:" & CStr(150 + 30 * newoffers.Count) & "px;' src='../../../" + ic.Session.TempPath + "/charts/" & ic.Session.User & "/diagram_" & filename & ".png'>"
            diagram_html = diagram_html & "<map  name='myimagemap'>"
            diagram_html = diagram_html & ImgHTMLMap
            diagram_html = diagram_html & "</map>"
            ' Bumps the new-offers counter, not the offers timetable's.
            diagram_newoffers_changelevel += 1
        Else
            ' Placeholder for zero or one new offer; no file is written.
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_newoffers_changelevel += 1
        End If
    End Sub

End Class
