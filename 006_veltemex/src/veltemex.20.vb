' Renders three sales diagrams as PNG files for the current user and publishes HTML that shows
' them: two timelines of inquiry orders and a multi-panel chart of yearly net values. Each method
' builds a per-user charts folder under the session's temp path and returns a placeholder image
' tag when there is too little data. Otherwise it draws the chart with ChartDirector, saves it
' under a tick-based file name and writes the img markup into the shared diagram_html field. The
' two timeline methods differ only in reading inquiries or newinquiries and in which change
' counter they bump; the stats method reads stats001 and lays out up to three panels side by side.
' Every path, the empty one included, increments that method's change counter after diagram_html
' is set.
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Web.SessionState
Imports S10
Imports sapt001 = SAP_Table.T001

Imports s10cisaddon
Imports sapco.gui
Imports SAP_Table.FCAT_2

Imports Microsoft.Exchange.WebServices.Data

Partial Public Class veltemex
    Inherits S10_veltemex

    'Public Const ChartDirectorRedistributeLicense As String = "<CHARTDIRECTOR_LICENSE_CODE>"


    Public Sub RequestDiagraminquiriesTimetable()

        ' Draws one row per entry of inquiries, placing its creation date (erdat) on a horizontal
        ' date axis. Points are grouped by order type (auart), so each type becomes one legend
        ' entry with its own marker shape. The output folder is created before the size check, so
        ' it exists even when only the placeholder is produced.
        Dim dir As String
        dir = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(dir)

        Dim randomstr As String

        ' With zero or one inquiry no chart is drawn; a fixed placeholder image replaces
        ' diagram_html and the change counter still advances, so every call changes it.
        If inquiries.Count <= 1 Then
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_inquiriestimetable_changelevel = diagram_inquiriestimetable_changelevel + 1
            Return
        End If

        ' The current tick count makes the PNG name differ from call to call, so each drawing gets
        ' a new URL instead of overwriting the previous file.
        randomstr = Date.Now.Ticks.ToString()

        Dim timea(inquiries.Count - 1) As Date
        Dim label(inquiries.Count - 1) As String
        ChartDirector.Chart.CTime(timea)

        ' The range starts inverted (minimum at MaxValue, maximum at MinValue) so the first date
        ' that passes the year filters sets both bounds.
        Dim dateRangeEuro_minimum As Date = Date.MaxValue
        Dim dateRangeEuro_maximum As Date = Date.MinValue

        Dim zaehler As Integer
        zaehler = 0
        For Each i As order In inquiries

            timea(zaehler) = i.erdat
            ' Only dates with a year above 1800 can lower the minimum and only dates before year
            ' 2100 can raise the maximum. Dates outside that window do not stretch the axis, but
            ' they still get a row and a point.
            If timea(zaehler) < dateRangeEuro_minimum Then
                If timea(zaehler).Year > 1800 Then
                    dateRangeEuro_minimum = timea(zaehler)
                End If

            End If
            If timea(zaehler) > dateRangeEuro_maximum Then
                If timea(zaehler).Year < 2100 Then
                    dateRangeEuro_maximum = timea(zaehler)
                End If

            End If

            ' The label is the document number without leading zeros, then the order's bstnk and
            ' two trailing spaces, e.g. "0000012345" with "PO-7" gives "12345 PO-7  ".
            label(zaehler) = i.vbeln.TrimStart("0"c) & " " & i.bstnk & "  "
            zaehler = zaehler + 1
        Next

        Dim zeitspanne As Integer
        ' Padding is 15 percent of the range in whole days on each side, e.g. a 100-day range
        ' gives 15 extra days before the earliest date and after the latest date.
        zeitspanne = (dateRangeEuro_maximum - dateRangeEuro_minimum).Days
        zeitspanne = CInt(zeitspanne * 0.15)


        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        ' Pixel sizes are multiplied by CHARTFAC, while the img tag later uses the unscaled 950 by
        ' 150 + 30 per inquiry. The saved PNG is therefore CHARTFAC times larger than its on-page
        ' size; e.g. 5 inquiries give a 300-pixel display height.
        Dim c As New ChartDirector.XYChart(CHARTFAC * 950, CHARTFAC * 150 + CHARTFAC * 30 * inquiries.Count, &HEEEEFF, 0, 1)

        Dim myTitle As ChartDirector.TextBox = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_INQUIRIES_TITLE"), "Helvetica", CHARTFAC * 10, &HFFFFFF)

        ' The user's style selects a color palette, and its first entry also colors the title
        ' background.
        c.setColors2(-65528, colordictionary(myuser.style))

        myTitle.setBackground(colordictionary(myuser.style)(0))
        myTitle.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)

        ' The plot area height grows by 30 (times CHARTFAC) per inquiry, matching one row per
        ' label on the category axis.
        Dim myPlotArea As ChartDirector.PlotArea = c.setPlotArea(CHARTFAC * 250, CHARTFAC * 100, CHARTFAC * 650, CHARTFAC * 30 * inquiries.Count, &HFFFFFF, 15658734, -65535, &HC0C0C0, &HC0C0C0)

        myPlotArea.setGridWidth(2, 1, 1, 1)


        ' After swapping, the x axis with the row labels runs vertically and the y axis with dates
        ' runs horizontally, which is why the date scale is set on yAxis.
        c.swapXY()

        Dim axixy As ChartDirector.Axis = c.yAxis()
        axixy.setDateScale(dateRangeEuro_minimum.AddDays(0 - zeitspanne), dateRangeEuro_maximum.AddDays(zeitspanne))
        c.yAxis().setMultiFormat(ChartDirector.Chart.AllPassFilter(), "<*font=Helvetica*>{value|yyyy mmm dd}")
        c.setYAxisOnRight()

        ' label is filled in the same order as the row index given to each point below, so point k
        ' lands on label k. Reversing the axis puts the first inquiry at the top, and the half
        ' tick offset centers each label in its row.
        c.xAxis().setLabels(label)
        c.xAxis().setReverse()
        c.xAxis().setTickOffset(0.5)

        ' A red marker with the localized "today" text is drawn at the current date on the date
        ' axis.
        c.yAxis().addMark(ChartDirector.Chart.CTime(DateAndTime.Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)
        Dim inquiriesdict As Dictionary(Of String, Dictionary(Of Integer, Date))
        inquiriesdict = New Dictionary(Of String, Dictionary(Of Integer, Date))
        ' Maps an order type to a ChartDirector shape code; the listed types get fixed shapes, and
        ' the empty type and "000" share code 1.
        Dim CustomShape As New Dictionary(Of String, Integer)
        CustomShape("AG") = ChartDirector.Chart.CrossShape()
        CustomShape("002") = ChartDirector.Chart.Cross2Shape()
        CustomShape("003") = 4
        CustomShape("004") = 3
        CustomShape("005") = 17
        CustomShape("006") = 1
        CustomShape("") = 1
        CustomShape("000") = 1
        CustomShape("007") = 6
        CustomShape("008") = 6
        CustomShape("009") = 6


        ' counter is the row index of each inquiry and becomes the point's x value. cshapecounter
        ' hands out shape codes, starting at 2, to types not already in CustomShape.
        Dim counter, cshapecounter As Integer
        counter = 0
        cshapecounter = 2
        For Each i As order In inquiries
            ' Each order type collects its own index-to-date map; the indices are unique per
            ' inquiry, so Add never meets a duplicate key.
            If inquiriesdict.ContainsKey(i.auart) Then
                inquiriesdict(i.auart).Add(counter, i.erdat)
            Else
                inquiriesdict.Add(i.auart, New Dictionary(Of Integer, Date))
                inquiriesdict(i.auart).Add(counter, i.erdat)
            End If
            If Not CustomShape.ContainsKey(i.auart) Then
                ' Padding to three digits and converting back yields the counter itself, e.g. 2
                ' becomes "002" and then 2. The first unlisted type therefore gets code 2 and the
                ' next one 3.
                CustomShape(i.auart) = CInt(cshapecounter.ToString.PadLeft(3, "0"c))
                cshapecounter = cshapecounter + 1

            End If
            counter = counter + 1
        Next


        ' Each order type becomes one scatter layer named by the type, so the legend lists one
        ' entry per type.
        Dim types As New List(Of String)(inquiriesdict.Keys)
        For Each item As String In types
            Dim x(inquiriesdict(item).Count - 1) As Double
            Dim y(inquiriesdict(item).Count - 1) As Date

            Dim itemindex As Integer
            itemindex = -1
            ' x and y are filled from the same key-value pair, so every row index stays paired
            ' with its own date.
            For Each it As KeyValuePair(Of Integer, Date) In inquiriesdict(item)
                itemindex = itemindex + 1
                x(itemindex) = it.Key
                y(itemindex) = it.Value
            Next


            Dim i As New order
            i.auart = item

            ' Image-map areas for the points are disabled, so the only clickable areas come from
            ' the axis labels below.
            c.addScatterLayer(x, ChartDirector.Chart.CTime(y), item, CustomShape(item), CHARTFAC * 8, &H4784FF).setHTMLImageMap("{disable}")
        Next

        ' Add a BoxWhisker layer (for alignment purpose)
        Dim layer As ChartDirector.BoxWhiskerLayer = c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing)
        layer.setBorderColor(-65529)
        ' The width is CHARTFAC * 160 divided by the number of rows, e.g. with CHARTFAC 1 and 4
        ' inquiries the data width is 40.
        layer.setDataWidth(Int(CHARTFAC * 200 * 4 / 5 / (UBound(label) + 1)))

        ' The legend sits above the plot area at the same left offset of 250 (times CHARTFAC).
        Dim legend As ChartDirector.LegendBox = c.addLegend2(CHARTFAC * 250, CHARTFAC * 50, -2, "Helvetica", CHARTFAC * 8)
        legend.setBackground(&HFF000000)

        c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

        c.setRoundedFrame()
        ' Output the chart
        Dim theImage As System.Drawing.Image = c.makeImage()

        ' The image map is taken from the category axis, giving one area per row label whose title
        ' is the label text and whose click shows that text in an alert.
        Dim imagemap As String = c.xAxis().getHTMLImageMap("", "", "title='{value}' onclick='alert(this.title);' ")
        ' Backslashes are replaced with the platform separator, so the same path string works
        ' where the separator differs.
        theImage.Save((dir & "\" & "diagram_" & randomstr & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)


        ' The URL uses forward slashes and the same TempPath, user and file name as the saved
        ' file, reached three levels up from the page. The usemap name ties the img to the map
        ' markup appended next.
        diagram_html = "<img  usemap='#myimagemap' alt='' style='width:950px; height:" & 150 + 30 * inquiries.Count & "px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & randomstr & ".png'>"

        diagram_html = diagram_html & "<map  name='myimagemap'>"
        diagram_html = diagram_html & imagemap
        diagram_html = diagram_html & "</map>"

        diagram_inquiriestimetable_changelevel = diagram_inquiriestimetable_changelevel + 1

    End Sub
    ''' <summary>
    ''' Same drawing as the inquiries timetable, fed from newinquiries and advancing
    ''' diagram_newinquiries_changelevel instead. It uses the same title text key, so both charts
    ''' carry the same heading. A layout change made in one method must be repeated in the other if
    ''' both charts are to look alike.
    ''' </summary>
    Public Sub RequestDiagramnewinquiries()

        Dim dir As String
        dir = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(dir)

        Dim randomstr As String

        ' Fewer than two new inquiries yield the placeholder and a counter increment, as in the
        ' timetable.
        If newinquiries.Count <= 1 Then
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_newinquiries_changelevel = diagram_newinquiries_changelevel + 1
            Return
        End If

        randomstr = Date.Now.Ticks.ToString()

        Dim timea(newinquiries.Count - 1) As Date
        Dim label(newinquiries.Count - 1) As String
        ChartDirector.Chart.CTime(timea)

        Dim dateRangeEuro_minimum As Date = Date.MaxValue
        Dim dateRangeEuro_maximum As Date = Date.MinValue

        Dim zaehler As Integer
        zaehler = 0
        For Each i As order In newinquiries

            timea(zaehler) = i.erdat
            ' The same 1800 and 2100 year limits keep out-of-window dates from widening the axis
            ' range.
            If timea(zaehler) < dateRangeEuro_minimum Then
                If timea(zaehler).Year > 1800 Then
                    dateRangeEuro_minimum = timea(zaehler)
                End If

            End If
            If timea(zaehler) > dateRangeEuro_maximum Then
                If timea(zaehler).Year < 2100 Then
                    dateRangeEuro_maximum = timea(zaehler)
                End If

            End If

            label(zaehler) = i.vbeln.TrimStart("0"c) & " " & i.bstnk & "  "
            zaehler = zaehler + 1
        Next

        Dim zeitspanne As Integer
        ' Padding is 15 percent of the span in days on each side, e.g. 40 days of data add 6 days
        ' at each end.
        zeitspanne = (dateRangeEuro_maximum - dateRangeEuro_minimum).Days
        zeitspanne = CInt(zeitspanne * 0.15)


        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
        Dim c As New ChartDirector.XYChart(CHARTFAC * 950, CHARTFAC * 150 + CHARTFAC * 30 * newinquiries.Count, &HEEEEFF, 0, 1)
        Dim myTitle As ChartDirector.TextBox = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_INQUIRIES_TITLE"), "Helvetica", CHARTFAC * 10, &HFFFFFF)

        c.setColors2(-65528, colordictionary(myuser.style))

        myTitle.setBackground(colordictionary(myuser.style)(0))
        myTitle.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)

        Dim myPlotArea As ChartDirector.PlotArea = c.setPlotArea(CHARTFAC * 250, CHARTFAC * 100, CHARTFAC * 650, CHARTFAC * 30 * newinquiries.Count, &HFFFFFF, 15658734, -65535, &HC0C0C0, &HC0C0C0)
        myPlotArea.setGridWidth(2, 1, 1, 1)


        c.swapXY()

        Dim axixy As ChartDirector.Axis = c.yAxis()
        axixy.setDateScale(dateRangeEuro_minimum.AddDays(0 - zeitspanne), dateRangeEuro_maximum.AddDays(zeitspanne))
        c.yAxis().setMultiFormat(ChartDirector.Chart.AllPassFilter(), "<*font=Helvetica*>{value|yyyy mmm dd}")
        c.setYAxisOnRight()

        c.xAxis().setLabels(label)
        c.xAxis().setReverse()
        c.xAxis().setTickOffset(0.5)

        c.yAxis().addMark(ChartDirector.Chart.CTime(DateAndTime.Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)
        Dim inquiriesdict As Dictionary(Of String, Dictionary(Of Integer, Date))
        inquiriesdict = New Dictionary(Of String, Dictionary(Of Integer, Date))
        Dim CustomShape As New Dictionary(Of String, Integer)
        CustomShape("AG") = ChartDirector.Chart.CrossShape()
        CustomShape("002") = ChartDirector.Chart.Cross2Shape()
        CustomShape("003") = 4
        CustomShape("004") = 3
        CustomShape("005") = 17
        CustomShape("006") = 1
        CustomShape("") = 1
        CustomShape("000") = 1
        CustomShape("007") = 6
        CustomShape("008") = 6
        CustomShape("009") = 6


        Dim counter, cshapecounter As Integer
        counter = 0
        cshapecounter = 2
        For Each i As order In newinquiries
            If inquiriesdict.ContainsKey(i.auart) Then
                inquiriesdict(i.auart).Add(counter, i.erdat)
            Else
                inquiriesdict.Add(i.auart, New Dictionary(Of Integer, Date))
                inquiriesdict(i.auart).Add(counter, i.erdat)
            End If
            If Not CustomShape.ContainsKey(i.auart) Then
                ' Unlisted order types get sequential codes starting at 2, in the order they first
                ' appear in newinquiries.
                CustomShape(i.auart) = CInt(cshapecounter.ToString.PadLeft(3, "0"c))
                cshapecounter = cshapecounter + 1

            End If
            counter = counter + 1
        Next


        Dim types As New List(Of String)(inquiriesdict.Keys)
        For Each item As String In types
            Dim x(inquiriesdict(item).Count - 1) As Double
            Dim y(inquiriesdict(item).Count - 1) As Date

            Dim itemindex As Integer
            itemindex = -1
            For Each it As KeyValuePair(Of Integer, Date) In inquiriesdict(item)
                itemindex = itemindex + 1
                x(itemindex) = it.Key
                y(itemindex) = it.Value
            Next


            Dim i As New order
            i.auart = item

            c.addScatterLayer(x, ChartDirector.Chart.CTime(y), item, CustomShape(item), CHARTFAC * 8, &H4784FF).setHTMLImageMap("{disable}")
        Next

        ' Add a BoxWhisker layer (for alignment purpose)
        Dim layer As ChartDirector.BoxWhiskerLayer = c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing)
        layer.setBorderColor(-65529)
        layer.setDataWidth(Int(CHARTFAC * 200 * 4 / 5 / (UBound(label) + 1)))

        Dim legend As ChartDirector.LegendBox = c.addLegend2(CHARTFAC * 250, CHARTFAC * 50, -2, "Helvetica", CHARTFAC * 8)
        legend.setBackground(&HFF000000)

        c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
        c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

        c.setRoundedFrame()
        ' Output the chart
        Dim theImage As System.Drawing.Image = c.makeImage()

        ' Only the row labels carry image-map areas, because each scatter layer disables its own.
        Dim imagemap As String = c.xAxis().getHTMLImageMap("", "", "title='{value}' onclick='alert(this.title);' ")
        theImage.Save((dir & "\" & "diagram_" & randomstr & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)


        diagram_html = "<img  usemap='#myimagemap' alt='' style='width:950px; height:" & 150 + 30 * newinquiries.Count & "px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & randomstr & ".png'>"

        diagram_html = diagram_html & "<map  name='myimagemap'>"
        diagram_html = diagram_html & imagemap
        diagram_html = diagram_html & "</map>"

        ' The counter advances only after diagram_html holds the new img and map markup.
        diagram_newinquiries_changelevel = diagram_newinquiries_changelevel + 1

    End Sub
    ''' <summary>
    ''' Combines up to three small line charts, one per sales statistic type, into one 950 by 320
    ''' image (times CHARTFAC). Each panel shows yearly net values over the configured number of
    ''' years, optionally with a trend line. Unlike the timetables, the tick-based name is built
    ''' before the empty check, and a single row is enough to draw.
    ''' </summary>
    Public Sub RequestDiagramStats001()

        Dim dir As String
        dir = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
        IO.Directory.CreateDirectory(dir)

        Dim randomstr As String
        randomstr = Date.Now.Ticks.ToString()

        ' An empty stats001 gives the placeholder image; any non-empty list is drawn.
        If stats001.Count <= 0 Then
            diagram_html = "<img alt='' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
            diagram_stats001_changelevel = diagram_stats001_changelevel + 1
            Return
        End If

        ' data, titles and texts share one index per stats001 row, so the panel for titles(k)
        ' reads texts(k) and data(k).
        Dim data As New List(Of Double())
        Dim timea(4) As String
        Dim titles(2) As String
        Dim texts(2) As String
        Dim index As Integer
        index = 0
        Dim show_trend As Boolean
        show_trend = True
        For Each i As s001display In stats001
            titles(index) = i.statsalestype
            texts(index) = i.text
            Dim newarray(4) As Double

            ' netwr0 lines up with the current-year label and netwr4 with four years back.
            ' Truncation keeps the first N entries, and the reversal below puts the oldest year
            ' first.
            newarray(0) = CDbl(i.netwr0)
            newarray(1) = CDbl(i.netwr1)
            newarray(2) = CDbl(i.netwr2)
            newarray(3) = CDbl(i.netwr3)
            newarray(4) = CDbl(i.netwr4)
            ' snnn_years "2", "3" or "4" keeps that many years; any other value keeps all five.
            Select Case myuser.mycisconfig.snnn_years
                Case "2"
                    ReDim Preserve newarray(1)
                Case "3"
                    ReDim Preserve newarray(2)
                Case "4"
                    ReDim Preserve newarray(3)
            End Select
            Array.Reverse(newarray)
            data.Add(newarray)
            index = index + 1
        Next


        ' Labels count back from the current year; e.g. with current year Y and snnn_years "3"
        ' they become Y, Y-1, Y-2, and after reversal Y-2, Y-1, Y, matching the reversed data.
        timea(0) = Date.Now.Year.ToString()
        timea(1) = (Date.Now.Year - 1).ToString()
        timea(2) = (Date.Now.Year - 2).ToString()
        timea(3) = (Date.Now.Year - 3).ToString()
        timea(4) = (Date.Now.Year - 4).ToString()
        ' Trend lines appear only for "4" or a value outside "2" to "4", since show_trend starts
        ' True and only "2" and "3" clear it.
        Select Case myuser.mycisconfig.snnn_years
            Case "2"
                ReDim Preserve timea(1)
                show_trend = False
            Case "3"
                ReDim Preserve timea(2)
                show_trend = False
            Case "4"
                ReDim Preserve timea(3)

                show_trend = True
        End Select

        Array.Reverse(timea)

        ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

        Dim m As New ChartDirector.MultiChart(CHARTFAC * 950, CHARTFAC * 320)
        ' The trend key is added once to the combined chart's legend, however many panels draw a
        ' trend.
        If show_trend Then
            Dim legend2 As ChartDirector.LegendBox = m.addLegend(CHARTFAC * 30, CHARTFAC * 280, True, "Helvetica", CHARTFAC * 8)
            legend2.addKey(ic.MessageText("TEXTSTRING_DIAGRAM_TREND"), &H8000)
        End If

        Dim counter As Integer
        counter = 0
        ' Only the titles "AE", "UM" and "PA" produce a panel, at left offsets 10, 310 and 600
        ' (times CHARTFAC). Other titles are skipped, but counter still advances so texts and data
        ' stay aligned.
        For Each i As String In titles
            Select Case i
                Case "AE"

                    Dim c As New ChartDirector.XYChart(CHARTFAC * 280, CHARTFAC * 250, &HEEEEFF, 0, 1)
                    c.setPlotArea(CHARTFAC * 50, CHARTFAC * 30, CHARTFAC * 200, CHARTFAC * 200, &HFFFFFF, -1, -1, &HC0C0C0, -1)
                    c.setRoundedFrame()


                    Dim text1 As ChartDirector.TextBox = c.addTitle(texts(counter), "Helvetica", CHARTFAC * 9, &HFFFFFF)
                    text1.setBackground(colordictionary(myuser.style)(0))
                    text1.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 5, CHARTFAC * 3)

                    c.xAxis().setLabels(timea)
                    c.setBorder(&HF2F2F2)
                    c.xAxis().setLabelStep(1)
                    c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
                    c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

                    c.yAxis().setTickDensity(CHARTFAC * 25)
                    ' The value axis is auto-scaled with a 10 percent extension, and its labels
                    ' are shown without decimals.
                    c.yAxis().setAutoScale(0.1, 0.1, 1)
                    c.yAxis().setLabelFormat("{value|0}")

                    Dim layer As ChartDirector.LineLayer = c.addLineLayer


                    layer.addDataSet(data(counter), &HCC9966).setDataSymbol(1, CHARTFAC * 7)

                    layer.setLineWidth(CHARTFAC * 2)


                    If show_trend Then

                        ' The trend is fitted to a copy of every plotted value of this panel.
                        Dim mydoubles((data(counter).Length - 1)) As Double

                        For i2 As Integer = 0 To mydoubles.Length - 1
                            mydoubles(i2) = data(counter)(i2)
                        Next
                        Dim trendLayer1 As ChartDirector.TrendLayer = c.addTrendLayer(mydoubles, &H8000)
                        trendLayer1.setLineWidth(CHARTFAC * 2)

                    End If
                    c.setBorder(&HF2F2F2)

                    ' The panel is placed at the left edge of the combined image, 5 (times
                    ' CHARTFAC) from the top.
                    m.addChart(CHARTFAC * 10, CHARTFAC * 5, c)
                Case "UM"
                    Dim c As New ChartDirector.XYChart(CHARTFAC * 270, CHARTFAC * 250, &HEEEEFF, 0, 1)
                    c.setPlotArea(CHARTFAC * 50, CHARTFAC * 30, CHARTFAC * 200, CHARTFAC * 200, &HFFFFFF, -1, -1, &HC0C0C0, -1)
                    c.setRoundedFrame()


                    Dim text2 As ChartDirector.TextBox = c.addTitle(texts(counter), "Helvetica", CHARTFAC * 9, &HFFFFFF)
                    text2.setBackground(colordictionary(myuser.style)(0))
                    text2.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 5, CHARTFAC * 3)

                    c.xAxis().setLabels(timea)
                    c.setBorder(&HF2F2F2)
                    c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
                    c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
                    c.yAxis().setTickDensity(CHARTFAC * 25)

                    c.xAxis().setLabelStep(1)


                    c.yAxis().setAutoScale(0.1, 0.1, 1)
                    c.yAxis().setLabelFormat("{value|0}")
                    Dim layer As ChartDirector.LineLayer = c.addLineLayer


                    layer.addDataSet(data(counter), &HCC9966).setDataSymbol(1, CHARTFAC * 7)

                    layer.setLineWidth(CHARTFAC * 2)

                    If show_trend Then
                        Dim mydoubles((data(counter).Length - 1)) As Double

                        For i2 As Integer = 0 To mydoubles.Length - 1
                            mydoubles(i2) = data(counter)(i2)
                        Next

                        ' Only this panel names its trend layer with the localized trend text.
                        Dim trendLayer1 As ChartDirector.TrendLayer = c.addTrendLayer(mydoubles, &H8000, ic.MessageText("TEXTSTRING_DIAGRAM_TREND"))
                        trendLayer1.setLineWidth(CHARTFAC * 2)

                    End If
                    c.setBorder(&HF2F2F2)


                    m.addChart(CHARTFAC * 310, CHARTFAC * 5, c)
                Case "PA"
                    Dim c As New ChartDirector.XYChart(CHARTFAC * 270, CHARTFAC * 250, &HEEEEFF, 0, 1)
                    c.setPlotArea(CHARTFAC * 50, CHARTFAC * 30, CHARTFAC * 200, CHARTFAC * 200, &HFFFFFF, -1, -1, &HC0C0C0, -1)

                    c.setRoundedFrame()

                    Dim text3 As ChartDirector.TextBox = c.addTitle(texts(counter), "Helvetica", CHARTFAC * 9, &HFFFFFF)
                    text3.setBackground(colordictionary(myuser.style)(0))
                    text3.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 5, CHARTFAC * 3)
                    c.xAxis().setLabels(timea)
                    c.setBorder(&HF2F2F2)
                    c.yAxis().setTickDensity(CHARTFAC * 25)

                    c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
                    c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
                    c.xAxis().setLabelStep(1)


                    c.yAxis().setAutoScale(0.1, 0.1, 1)
                    c.yAxis().setLabelFormat("{value|0}")
                    Dim layer As ChartDirector.LineLayer = c.addLineLayer


                    layer.addDataSet(data(counter), &HCC9966).setDataSymbol(1, CHARTFAC * 7)

                    layer.setLineWidth(CHARTFAC * 2)

                    If show_trend Then
                        ' This panel's trend uses only the first four values, the four oldest
                        ' years after reversal; e.g. with five years it leaves out the current
                        ' year.
                        Dim mydoubles2(3) As Double

                        For i2 As Integer = 0 To 3
                            mydoubles2(i2) = data(counter)(i2)
                        Next
                        Dim trendLayer1 As ChartDirector.TrendLayer = c.addTrendLayer(mydoubles2, &H8000)
                        trendLayer1.setLineWidth(CHARTFAC * 2)

                    End If

                    c.setBorder(&HF2F2F2)

                    m.addChart(CHARTFAC * 600, CHARTFAC * 5, c)
            End Select
            counter = counter + 1
        Next


        ' Output the chart
        Dim theImage As System.Drawing.Image = m.makeImage()

        ' The image is saved in the per-user folder created at the start; no image map is produced
        ' for this chart.
        theImage.Save((dir & "\" & "diagram_" & randomstr & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

        ' The img tag fixes the display size at 950 by 320, so the CHARTFAC-scaled image is shown
        ' at its unscaled size.
        diagram_html = "<img alt='' style='width:950px; height:320px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & randomstr & ".png'>"

        ' The counter advances only after diagram_html holds the img markup for the new file.
        diagram_stats001_changelevel = diagram_stats001_changelevel + 1

    End Sub
End Class
