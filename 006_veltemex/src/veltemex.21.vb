' Renders customer and campaign charts with ChartDirector as PNG files in a per-user folder
' (RootPath\TempPath\charts\User) and builds img tags that point at them. The Request subs put
' their tag into the shared diagram_html field and then raise a change counter for that diagram,
' while the two Diagram functions return the tag to the caller. Every routine follows the same
' path: handle empty input with the placeholder image, create the folder, build a file id from the
' current ticks, set the chart license code, configure and fill the chart, save the PNG, then
' build the tag. Chart pixel sizes are multiplied by CHARTFAC but tag sizes are not, so the
' browser shows each image scaled back by that factor.
Imports branolio
Imports VELTEMEX.veltemex
Imports VELTEMEX.veltemex.cissapdoma
Imports VELTEMEX.veltemex.cissapmod
Imports System.IO

Imports ChartDirector
Partial Public Class veltemex
	Inherits S10_veltemex

	'License key required for ChartDirector redistribute
	'Public Const ChartDirectorRedistributeLicense As String = "<CHARTDIRECTOR-LICENSE-CODE>"

	Public Sub RequestDiagramCustomersTimetable()
		' Disk path of the user's chart folder. The tag built later reaches the same folder
		' through the relative web path ../../../TempPath/charts/User, which leaves out RootPath.
		Dim folder As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
		Dim X As Integer

		System.IO.Directory.CreateDirectory(folder)

		' The tick count gives each saved PNG a new file name on each call, so the tag built at
		' the end always refers to the image just written.
		Dim id As String = Now.Ticks.ToString

		' With no customers, no chart or file is made. The counter is still raised so the
		' placeholder tag in diagram_html counts as a new result.
		If Not mycustomers.Count > 0 Then
			diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
			diagram_customerstimetable_changelevel += 1
			Exit Sub
		End If

		Dim mylist As New List(Of Date)
		Dim mylist2 As New List(Of Date)
		Dim mylist3 As New List(Of Date)
		Dim mylist4 As New List(Of Date)

		Dim labels As String()
		Dim labels_p As Double()
		Dim labels2 As String()
		Dim start As Date = Date.MaxValue
		Dim ende As Date = Date.MinValue
		Dim dauer As Integer
		Dim myd As Integer

		' Each of these arrays holds one slot per customer, and slot X matches the X-th entry of
		' the four date lists.
		ReDim labels(mycustomers.Count - 1)
		ReDim labels_p(mycustomers.Count - 1)
		ReDim labels2(mycustomers.Count - 1)

		X = 0
		For Each acustomer As mycustomer In mycustomers
			mylist.Add(acustomer.prevvisit1)
			mylist2.Add(acustomer.prevvisit2)
			mylist3.Add(acustomer.prevvisit3)
			mylist4.Add(acustomer.nextvisit1)

			' Only dates after 1950 can set the axis start, so unset Date values (year 1) do not
			' stretch the scale back to year 1. The end value below has no such year filter.
			If acustomer.prevvisit1 < start And acustomer.prevvisit1.Year > 1950 Then start = acustomer.prevvisit1
			If acustomer.prevvisit2 < start And acustomer.prevvisit2.Year > 1950 Then start = acustomer.prevvisit2
			If acustomer.prevvisit3 < start And acustomer.prevvisit3.Year > 1950 Then start = acustomer.prevvisit3
			If acustomer.nextvisit1 < start And acustomer.nextvisit1.Year > 1950 Then start = acustomer.nextvisit1

			If acustomer.prevvisit1 > ende And IsDate(acustomer.prevvisit1) Then ende = acustomer.prevvisit1
			If acustomer.prevvisit2 > ende And IsDate(acustomer.prevvisit2) Then ende = acustomer.prevvisit2
			If acustomer.prevvisit3 > ende And IsDate(acustomer.prevvisit3) Then ende = acustomer.prevvisit3
			If acustomer.nextvisit1 > ende And IsDate(acustomer.nextvisit1) Then ende = acustomer.nextvisit1

			labels(X) = acustomer.name1 & "   "
			labels_p(X) = X

			X = X + 1
		Next
		' Whole days between the earliest and latest visit, used to pad both ends of the date
		' axis.
		dauer = (ende - start).Days

		' Integer assignment rounds the 10 percent padding. For example, 45 days gives 4.5, which
		' banker's rounding turns into 4 days of padding on each side.
		myd = dauer * 0.1
		dauer = myd


		ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

		' Height grows by 30 units per customer on top of a 150-unit base, so each customer keeps
		' a row of fixed height in the plot area set below.
		Dim c As XYChart = New XYChart(CHARTFAC * 900, CHARTFAC * 150 + CHARTFAC * 30 * mycustomers.Count, &HEEEEFF, &H0, 1)
		c.setRoundedFrame(&HEFEFEF)

		Dim title As ChartDirector.TextBox
		title = c.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_VISITS_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
		title.setBackground(colordictionary(myuser.style)(0))

		title.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)


		Dim myplot As PlotArea = c.setPlotArea(CHARTFAC * 250, CHARTFAC * 125, CHARTFAC * 600, CHARTFAC * 30 * mycustomers.Count, &HFFFFFF, &HEEEEEE, Chart.LineColor, &HC0C0C0, &HC0C0C0)
		myplot.setGridWidth(1, 1, 1, 1)

		' After swapXY the x axis, which holds the customer indices, runs vertically, and the y
		' axis, which holds the dates, runs horizontally. That is why the date settings below go
		' to yAxis().
		c.swapXY()
		c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
		c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)




		' Despite its name, this variable holds the y axis, which is the horizontal date axis
		' after the swap.
		Dim xAxis As Axis = c.yAxis()
		' If no date passed the year filter, start is still MaxValue and the date scale is left to
		' ChartDirector. Otherwise the range is padded by dauer days on each side, with a major
		' step of 604800 seconds (seven days).
		If Not start.Equals(Date.MaxValue) Then
			xAxis.setDateScale(start.AddDays(-dauer), ende.AddDays(dauer), 604800)
		End If


		' Ticks at the start of a year show year and month in full, and ticks at other month
		' starts show only a dash and the month.
		c.yAxis().setMultiFormat(Chart.StartOfYearFilter(), "<*font=Helvetica*>{value|yyyy mmm}", Chart.StartOfMonthFilter(), "-{value|mmm}")

		c.setYAxisOnRight()

		c.xAxis().setLabels(labels)
		' Reverses the order of the customer rows. In right-to-left languages the date axis is
		' reversed as well.
		c.xAxis().setReverse()
		If is_rtl(ic.Session().Language) Then
			c.yAxis().setReverse()
		End If
		' A half-unit offset moves each customer label to the middle of its row instead of onto a
		' grid line.
		c.xAxis().setTickOffset(0.5)
		c.setColors2(Chart.DataColor, colordictionary(myuser.style))

		' Marks today's date on the date axis with a labeled line.
		c.yAxis().addMark(Chart.CTime(Today), &HFF0000, ic.MessageText("TEXTSTRING_DIAGRAM_HEUTE"), "Helvetica", CHARTFAC * 9)


		' Disable the image map hotspots of the scatter layers

		Dim myline1 As ChartDirector.ScatterLayer

		' Each of the four scatter layers plots one visit field against the customer index in
		' labels_p. Only the first previous-visit layer and the planned-visit layer carry legend
		' text, so the three previous-visit layers appear as a single legend entry.
		myline1 = c.addScatterLayer(labels_p, Chart.CTime(mylist.ToArray), ic.MessageText("TEXTSTRING_DIAGRAM_LABEL_VORANGEGANGEN"), Chart.Cross2Shape(), CHARTFAC * 13, CInt(&H427D9C))
		myline1.setHTMLImageMap("{disable}")

		myline1 = c.addScatterLayer(labels_p, Chart.CTime(mylist2.ToArray()), Nothing, Chart.Cross2Shape(), CHARTFAC * 13, CInt(&H427D9C))
		myline1.setHTMLImageMap("{disable}")


		myline1 = c.addScatterLayer(labels_p, Chart.CTime(mylist3.ToArray()), Nothing, Chart.Cross2Shape(), CHARTFAC * 13, CInt(&H427D9C))
		myline1.setHTMLImageMap("{disable}")

		myline1 = c.addScatterLayer(labels_p, Chart.CTime(mylist4.ToArray), ic.MessageText("TEXTSTRING_DIAGRAM_LABEL_GEPLANT"), Chart.Cross2Shape(), CHARTFAC * 13, CInt(&H2B14FF))
		myline1.setHTMLImageMap("{disable}")

		' A box-whisker layer with no data. Only its border color and data width are set.
		Dim layer5 As BoxWhiskerLayer = c.addBoxWhiskerLayer2(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
		layer5.setBorderColor(CInt(&HFFFF0007))
		' Width is 160 CHARTFAC units shared across the customers. For example, with CHARTFAC 1
		' and 4 customers, Int(200*4/5/4) gives 40.
		layer5.setDataWidth(Int(CHARTFAC * 200 * 4 / 5 / (UBound(labels, 1) + 1)))

		Dim legendBox As LegendBox = c.addLegend2(CHARTFAC * 250, CHARTFAC * 55, -2, "Helvetica", CHARTFAC * 10)
		legendBox.setBackground(Chart.Transparent)

		Dim img As System.Drawing.Image = c.makeImage
		' Backslashes are swapped for the platform's directory separator so the same path string
		' works on any OS.
		img.Save((folder & "\" & "diagram_" & id & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		' The tag height is 150 + 30 per customer without CHARTFAC. For example, 5 customers give
		' 300px, which matches the chart height divided by CHARTFAC.
		diagram_html = "<img  usemap='#myimagemap' alt='' style='width:900px; height:" & CStr(150 + 30 * mycustomers.Count) & "px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & id & ".png'>"
		diagram_customerstimetable_changelevel += 1

	End Sub

	Public Sub RequestDiagramMycustomersPerformance()

		Dim folder As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
		Dim x As Integer

		System.IO.Directory.CreateDirectory(folder)

		Dim id As String = Now.Ticks.ToString

		' Empty input goes through the same placeholder-and-counter path as the timetable diagram.
		If Not mycustomers_performance.Count > 0 Then
			diagram_html = "<img alt=''  ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
			diagram_customersperformance_changelevel += 1
			Exit Sub
		End If

		' The x and y coordinates for the points
		Dim datax(mycustomers_performance.Count - 1) As Double
		' Per customer: x is the contact count, y is the 12-month revenue, and the label is the
		' customer number.
		Dim datay(mycustomers_performance.Count - 1) As Double
		Dim datalab(mycustomers_performance.Count - 1) As String

		x = 0
		Dim acustomer As mycustomer
		Dim acustomerkunnr As String
		Dim aname1 As String = ""
		Dim maxumsatz As Double = 0

		For Each acustomer In mycustomers_performance
			datax(x) = acustomer.contacts_count
			datay(x) = acustomer.revenue_12
			acustomerkunnr = acustomer.kunnr
			' Leading zeros are removed for the label, so "0000123" becomes "123".
			acustomerkunnr = acustomerkunnr.TrimStart(New Char() {"0"c})
			datalab(x) = acustomerkunnr
			' The highest revenue sets the edges of the colored y-axis zones below.
			maxumsatz = Math.Max(maxumsatz, acustomer.revenue_12)
			x += 1
		Next

		Chart.setLicenseCode(ChartDirectorRedistributeLicense)
		Dim mychart As XYChart = New XYChart(CHARTFAC * 800, CHARTFAC * 600, &HEEEEFF, &H0, 1)

		mychart.yAxis().setTickDensity(CHARTFAC * 25)
		mychart.xAxis().setTickDensity(CHARTFAC * 25)


		mychart.setRoundedFrame()

		mychart.setPlotArea(CHARTFAC * 80, CHARTFAC * 50, CHARTFAC * 650, CHARTFAC * 350, &HFFFFFF, , , &HC0C0C0)


		Dim tbox As TextBox
		tbox = mychart.addTitle(ic.MessageText("TEXTSTRING_DIAGRAM_PERFORMANCE_TITLE"), "Helvetica", CHARTFAC * 11, &HFFFFFF)
		tbox.setBackground(colordictionary(myuser.style)(0))

		tbox.setMargin2(CHARTFAC * 0, CHARTFAC * 0, CHARTFAC * 10, CHARTFAC * 10)

		mychart.xAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_PERFORMANCE_TITLEX"), "Helvetica", CHARTFAC * 10)


		mychart.setColors2(Chart.DataColor, colordictionary(myuser.style))

		' Three bands relative to the highest revenue. For example, with maxumsatz 1000 the bands
		' run 0–200, 200–500 and 500–2000, so the top band always reaches above the highest point.
		mychart.yAxis().addZone(maxumsatz * 0.5, maxumsatz * 2, &HD8FFD8)
		mychart.yAxis().addZone(maxumsatz * 0.2, maxumsatz * 0.5, &HFFFEE5)
		mychart.yAxis().addZone(0, maxumsatz * 0.2, &HFFE8EB)


		mychart.xAxis().setLabelStyle("Helvetica", 9 * CHARTFAC)
		' aname1 is never reassigned, so this title is the message text followed by a space.
		mychart.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_PERFORMANCE_TITLEY") & " " & aname1, "Helvetica", CHARTFAC * 10)
		mychart.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

		' 32 colors. Points are colored with x Mod 32, so the 33rd customer uses the first color
		' again.
		Dim lcolors() As Integer = {&HFF3333, &H33FF33, &H6666FF, &HFFFF00, &HFF66FF, &H99FFFF, &HFFCC33, &HCCCCCC, &HCC9999, &H339966, &H999900, &HCC3300, &H669999, &H993333, &H6600, &H990099, &HFF9966, &H99FF99, &H9999FF, &HCC6600, &H33CC33, &HCC99FF, &HFF6666, &H99CC66, &H9999, &HCC3333, &H9933FF, &HFF0000, &HFF, &HFF00, &HFFCC99, &H999999}

		Dim legendBox As LegendBox = mychart.addLegend2(CHARTFAC * 80, CHARTFAC * 450, 5, "Helvetica", CHARTFAC * 10)
		legendBox.setWidth(CHARTFAC * 650)
		legendBox.setBackground(Chart.Transparent)


		x = 0
		For Each dx As Double In datax
			' Each customer gets its own single-point scatter layer and a matching legend key, so
			' the legend lists every customer number in that customer's color. The loop variable
			' dx is not used; x indexes the arrays.
			mychart.addScatterLayer(New Double() {datax(x)}, New Double() {datay(x)}, Nothing, Chart.SquareSymbol, CHARTFAC * 12, lcolors(x Mod 32), 0)
			legendBox.addKey(datalab(x), lcolors(x Mod 32))
			x += 1
		Next


		Dim img As System.Drawing.Image = mychart.makeImage


		img.Save((folder & "\" & "diagram_" & id & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		' The fixed tag size is the chart's 800 by 600 units before CHARTFAC scaling.
		diagram_html = "<img alt=''  style='width:800px; height:600px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & id & ".png'>"


		diagram_customersperformance_changelevel += 1
	End Sub

	Public Sub RequestDiagramTicketusers()
		' Delegates entirely to myuser; nothing in this class changes.
		myuser.RequestDiagramTicketusers()
	End Sub

	''' <summary>
	''' Creates a diagram 
	''' </summary>
	Public Function DiagramMycustomersRevenue(data As Double(), labels As String(), Optional withtrend As Boolean = True, Optional roundcorners As Boolean = True) As String

		' Empty data returns only the placeholder tag, without creating the folder or any file.
		If Not data.Count > 0 Then
			Return "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
		End If

		Dim folder As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
		System.IO.Directory.CreateDirectory(folder)

		Dim id As String = Now.Ticks.ToString

		ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
		Dim c As XYChart = New XYChart(CHARTFAC * 280, CHARTFAC * 150, &HEEEEFF, &H0, CHARTFAC * 1)
		c.setBackground(c.linearGradientColor(0, 0, 0, CHARTFAC * 200, &HFFFFFF, &HC0C0C0), &HC0C0C0)

		If roundcorners Then
			c.setRoundedFrame(&HF0F0F0)
		End If


		' Set the plot area with a white background and grey (c0c0c0) horizontal
		' grid lines.
		Dim myplot As PlotArea = c.setPlotArea(CHARTFAC * 80, CHARTFAC * 22, CHARTFAC * 170, CHARTFAC * 90, &HFFFFFF, -1, -1, &HC0C0C0, -1)

		Dim legend As LegendBox = c.addLegend(CHARTFAC * 80, 0, False, "Helvetica", CHARTFAC * 7)
		legend.setBackground(Chart.Transparent)

		c.setColors2(Chart.DataColor, colordictionary(myuser.style))

		c.yAxis().setTitle(ic.MessageText("TEXTSTRING_DIAGRAM_AUFTRAGSEINGANG"), "Helvetica", CHARTFAC * 8)
		' Category labels are drawn vertically, one per data point.
		c.xAxis().setLabels(labels).setFontAngle(90)


		c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 8)
		c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 8)

		Dim layer1 As LineLayer = c.addLineLayer()
		layer1.addDataSet(data, CInt(&HCC9966), ic.MessageText("TEXTSTRING_DIAGRAM_AUFTRAGSEINGANG")).setDataSymbol(Chart.SquareSymbol, CHARTFAC * 7)

		layer1.setLineWidth(CHARTFAC * 2)


		If withtrend Then
			' The trend is fitted to every point except the last. For example, 12 values give a
			' trend over the first 11. With a single value the array is empty.
			Dim weiter As Double() = New Double(data.Count - 2) {}

			For i As Integer = 0 To data.Count - 2
				weiter(i) = data(i)
			Next

			Dim mytrend As TrendLayer = c.addTrendLayer(weiter, &H8000, CType(ic.MessageText("TEXTSTRING_DIAGRAM_TREND"), String))
			mytrend.setLineWidth(CHARTFAC * 2)
		End If


		Dim img As System.Drawing.Image = c.makeImage
		img.Save((folder & "\" & "diagram_" & id & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)


		Dim result As String

		result = ""
		' The returned tag sizes match the 280 by 150 chart units before CHARTFAC scaling.
		result = "<img alt='' style='width:280px; height:150px'; src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & id & ".png'>"

		Return result
	End Function

	Public Function DiagramMycustomersSales(data As Double(), labels As String(), title As String, Optional withtrend As Boolean = True, Optional roundcorners As Boolean = True) As String
		' A Static local keeps its value between calls on the same instance, so z grows with each
		' call, empty ones included, and starts at 2.
		Static z As Integer = 1
		z += 1

		If Not data.Count > 0 Then
			Return "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
		End If

		Dim folder As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
		System.IO.Directory.CreateDirectory(folder)

		' Adding z to the tick count gives two calls in the same tick different file names.
		Dim id As String = Now.Ticks.ToString & "." & z.ToString


		ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)
		Dim c As XYChart = New XYChart(CHARTFAC * 290, CHARTFAC * 160, &HEEEEFF, &H0, CHARTFAC * 1)
		c.setBackground(c.linearGradientColor(0, 0, 0, CHARTFAC * 200, &HFFFFFF, &HC0C0C0), &HC0C0C0)

		If roundcorners Then
			c.setRoundedFrame(&HF0F0F0)
		End If


		' Set the plot area with a white background and grey (c0c0c0) horizontal
		' grid lines.
		Dim myplot As PlotArea = c.setPlotArea(CHARTFAC * 80, CHARTFAC * 22, CHARTFAC * 180, CHARTFAC * 90, &HFFFFFF, -1, -1, &HC0C0C0, -1)

		Dim legend As LegendBox = c.addLegend(CHARTFAC * 80, 0, False, "Helvetica", CHARTFAC * 7)
		legend.setBackground(Chart.Transparent)

		c.setColors2(Chart.DataColor, colordictionary(myuser.style))

		c.yAxis().setTitle(title, "Helvetica", CHARTFAC * 8)
		c.xAxis().setLabels(labels).setFontAngle(90)


		c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 8)
		c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 8)


		Dim layer1 As LineLayer = c.addLineLayer()
		layer1.addDataSet(data, CInt(&HCC9966), ic.MessageText("TEXTSTRING_DIAGRAM_UMSATZ")).setDataSymbol(Chart.SquareSymbol, CHARTFAC * 7)

		layer1.setLineWidth(CHARTFAC * 2)


		If withtrend Then
			' Unlike the revenue diagram, the trend here uses every data point.
			Dim mytrend As TrendLayer = c.addTrendLayer(data, &H8000, ic.MessageText("TEXTSTRING_DIAGRAM_TREND"))
			mytrend.setLineWidth(CHARTFAC * 2)
		End If


		Dim img As System.Drawing.Image = c.makeImage
		img.Save((folder & "\" & "diagram_" & id & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		Dim result As String

		result = ""
		result = "<img alt='' style='width:290px; height:160px'; src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & id & ".png'>"

		Return result
	End Function

	Public Sub RequestDiagramCampaignsTotal()

		ChartDirector.Chart.setLicenseCode(ChartDirectorRedistributeLicense)

		Dim folder As String = ic.Session().RootPath & "\" & ic.Session().TempPath & "\charts\" & ic.Session().User
		' Number of grid rows with three campaign charts per row. For example, 7 campaigns give
		' Math.Ceiling(7/3) = 3 rows.
		Dim z As Integer = Math.Ceiling(allcampaigns.Count / 3)

		' Create a MultiChart with three charts per row and a transparent background
		Dim m As MultiChart = New MultiChart(CHARTFAC * 800, CHARTFAC * 260 * z)
		m.setBackground(Chart.Transparent)

		System.IO.Directory.CreateDirectory(folder)

		Dim id As String = Now.Ticks.ToString


		' Calculate the position of the chart using the formula
		'    x = 10 + (i Mod 3) * 260
		'    y = (i \ 3) * 260

		If Not allcampaigns.Count > 0 Then
			' No campaigns: placeholder tag and counter raise, with no image saved.
			diagram_html = "<img alt='' ' style='width:290px; height:135px;' src='./images/diagram_empty.png'>"
			diagram_compaignstotal_changelevel += 1
			Exit Sub
		End If

		Dim r As Integer = 0
		Dim rx As Integer = r Mod 3
		Dim ry As Integer = Math.Floor(r / 3)

		For Each campaign As campaign In allcampaigns

			Dim c As XYChart = New XYChart(CHARTFAC * 250, CHARTFAC * 240, &HEEEEFF, &H0, 1)
			c.setBackground(Chart.Transparent)

			c.setColors2(Chart.DataColor, colordictionary(myuser.style))


			If r = 0 Then
				' Only the first campaign chart gets a legend, which stands for all the charts in
				' the grid.
				Dim myLegend As LegendBox = c.addLegend(CHARTFAC * 100, CHARTFAC * 5, True, "Helvetica", CHARTFAC * 8)
				myLegend.setBackground(Chart.Transparent, Chart.Transparent)
				myLegend.setKeyBorder(&HFFFF0007)

			End If

			' Set the plotarea with a transparent background and light grey (CCCCCC)
			' horizontal grid lines
			c.setPlotArea(1, CHARTFAC * 40, CHARTFAC * 250, CHARTFAC * 180, Chart.Transparent, -1, Chart.Transparent, &HCCCCCC)

			c.xAxis().setColors(Chart.Transparent)
			c.yAxis().setColors(Chart.Transparent)

			c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
			c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

			Dim mylayer As BarLayer = c.addBarLayer2(1)


			' Arrays are sized to all attributes. Index a advances only for attributes that get
			' filled, so filled entries come first and any remaining slots keep 0 and Nothing.
			Dim values1 As Double() = New Double(campaign.myiclass.attributes.Count - 1) {}
			Dim values2 As Double() = New Double(campaign.myiclass.attributes.Count - 1) {}
			Dim labels As String() = New String(campaign.myiclass.attributes.Count - 1) {}


			Dim datasize As Integer
			Dim data_perc As Integer

			Dim a As Integer = 0

			For Each at As iclassattr In campaign.myiclass.attributes
				' The attribute named by campaigns_charstatus is left out, and attributes are
				' filled only when the campaign has completed entries.
				If at.atnam <> myuser.mycisconfig.campaigns_charstatus Then
					If campaign.clistcompleted > 0 Then
						datasize = 0
						Dim findstring As String
						' clakunnr keys start with the attribute name followed by a tab. The
						' customer numbers under all matching keys are pooled, and duplicates are
						' removed before counting.
						findstring = at.atnam & vbTab
						Dim findrecords As List(Of String) = New List(Of String)
						For Each singlekunnr As String In campaign.clakunnr.Keys
							If singlekunnr.StartsWith(findstring) = True Then
								findrecords.AddRange(campaign.clakunnr.Item(singlekunnr))
							End If
						Next
						datasize = findrecords.Distinct.Count
						data_perc = (datasize * 100) / campaign.clistcompleted

						values1(a) = datasize
						' The two stacked bars split the completed total. For example, 20
						' completed with 8 distinct answering customers gives 8 and 12.
						values2(a) = campaign.clistcompleted - datasize
						Dim ml As String
						ml = at.atbez
						' Bar labels keep at most four characters of the attribute text plus a
						' dot, so "Umsatz" becomes "Umsa.".
						If ml.Length > 4 Then
							ml = ml.Substring(0, 4)
						End If

						labels(a) = ml & "."


						a = a + 1
					End If
				End If
			Next at
			c.xAxis().setLabels(labels)

			mylayer.addDataSet(values1, &HBBDD88, "Beantwortet")
			mylayer.addDataSet(values2, &HEEAA66, "Nicht beantwortet")


			mylayer.setAggregateLabelStyle("Helvetica", CHARTFAC * 0)
			mylayer.setDataLabelStyle("Helvetica", CHARTFAC * 9).setAlignment(Chart.Center)
			mylayer.setLegendOrder(1)
			c.xAxis().setLabels(labels)

			Dim textBoxObj As ChartDirector.TextBox = c.addTitle(Chart.TopLeft, campaign.kschl, "Helvetica", CHARTFAC * 9, 0)

			' Grid position from the running index. For example, r = 4 gives column 1 and row 1,
			' which places the chart at x = 10 + 260·CHARTFAC and y = 260·CHARTFAC.
			ry = Math.Floor(r / 3)
			rx = r Mod 3
			m.addChart(10 + CHARTFAC * rx * 260, CHARTFAC * ry * 260, c)

			r = r + 1
		Next

		' Output the chart
		Dim img As System.Drawing.Image = m.makeImage

		img.Save((folder & "\" & "diagram_" & id & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		Dim ch As String
		' The tag height is 260 per row without CHARTFAC, matching the MultiChart height before
		' scaling.
		ch = 260 * z
		diagram_html = "<img alt=''  style='width:800px; height:" & ch & "px;' src='../../../" & ic.Session().TempPath & "/charts/" & ic.Session().User & "/diagram_" & id & ".png'>"

		diagram_compaignstotal_changelevel += 1
	End Sub

End Class
