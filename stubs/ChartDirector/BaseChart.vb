' Stand-in for the ChartDirector chart library: the chart classes (BaseChart, XYChart, PieChart,
' MultiChart). They keep what the code sets and adds; makeImage draws only the background.

Imports System.Collections.Generic
Imports System.Drawing

''' <summary>What every chart has: size, background, titles, legend, palette and the image.</summary>
Public Class BaseChart

    Protected ReadOnly chartWidth As Integer
    Protected ReadOnly chartHeight As Integer
    Protected bgColor As Integer
    Protected edgeColor As Integer
    Protected borderColor As Integer = -1
    Protected roundedFrameColor As Integer = -1
    Protected ReadOnly titles As New List(Of TextBox)
    Protected legend As LegendBox
    Protected palette As New Dictionary(Of Integer, Integer)

    Protected Sub New(width As Integer, height As Integer, bgColor As Integer, edgeColor As Integer)
        chartWidth = width
        chartHeight = height
        Me.bgColor = bgColor
        Me.edgeColor = edgeColor
    End Sub

    Friend ReadOnly Property Width As Integer
        Get
            Return chartWidth
        End Get
    End Property

    Friend ReadOnly Property Height As Integer
        Get
            Return chartHeight
        End Get
    End Property

    Public Sub setBackground(color As Integer, Optional edgeColor As Integer = -1)
        bgColor = color
        If edgeColor <> -1 Then Me.edgeColor = edgeColor
    End Sub

    Public Sub setBorder(color As Integer)
        borderColor = color
    End Sub

    Public Sub setRoundedFrame(Optional extColor As Integer = &HFFFFFF)
        roundedFrameColor = extColor
    End Sub

    Public Function addTitle(text As String, font As String, fontSize As Double, fontColor As Integer) As TextBox
        ' 8 is the top centre, where a title goes when no alignment is given.
        Return addTitle(8, text, font, fontSize, fontColor)
    End Function

    Public Function addTitle(alignment As Integer, text As String, font As String, fontSize As Double, fontColor As Integer) As TextBox
        Dim t As New TextBox(text, font, fontSize, fontColor)
        t.setAlignment(alignment)
        titles.Add(t)
        Return t
    End Function

    ''' <summary>A legend at (x, y) laid out in one column (vertical) or in one row.</summary>
    Public Function addLegend(x As Integer, y As Integer, vertical As Boolean, font As String, fontSize As Double) As LegendBox
        legend = New LegendBox(x, y, If(vertical, 1, 0), font, fontSize)
        Return legend
    End Function

    ''' <summary>A legend at (x, y) with the given number of columns (0 or less: as many as fit).</summary>
    Public Function addLegend2(x As Integer, y As Integer, noOfCols As Integer, font As String, fontSize As Double) As LegendBox
        legend = New LegendBox(x, y, noOfCols, font, fontSize)
        Return legend
    End Function

    ''' <summary>Puts the colours into the palette, the first one at paletteEntry.</summary>
    Public Sub setColors2(paletteEntry As Integer, colors As Integer())
        If colors Is Nothing Then Return
        For i As Integer = 0 To colors.Length - 1
            palette(paletteEntry + i) = colors(i)
        Next
    End Sub

    ' Colours that the real library would make up as gradients, dashes or patterns are plain
    ' colours here: the first colour given.
    Public Function linearGradientColor(startX As Integer, startY As Integer, endX As Integer, endY As Integer, startColor As Integer, endColor As Integer) As Integer
        Return startColor
    End Function

    Public Function dashLineColor(color As Integer, patternCode As Integer) As Integer
        Return color
    End Function

    Public Function patternColor(colors As Integer(), height As Integer) As Integer
        If colors Is Nothing OrElse colors.Length = 0 Then Return Chart.Transparent
        Return colors(0)
    End Function

    ''' <summary>
    ''' An image of the chart's size, filled with its background colour. The stand-in draws
    ''' nothing of the chart itself.
    ''' </summary>
    Public Function makeImage() As Image
        Dim bmp As New Bitmap(Math.Max(1, chartWidth), Math.Max(1, chartHeight))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Chart.ToColor(bgColor))
        End Using
        Return bmp
    End Function

End Class

''' <summary>A chart with x and y axes, a plot area and layers.</summary>
Public Class XYChart
    Inherits BaseChart

    Private ReadOnly xAx As Axis
    Private ReadOnly yAx As Axis
    Private plot As PlotArea
    Private ReadOnly layers As New List(Of Layer)
    Friend swapped As Boolean = False
    Friend yOnRight As Boolean = False

    Public Sub New(width As Integer, height As Integer, bgColor As Integer, Optional edgeColor As Integer = Chart.Transparent, Optional raisedEffect As Integer = 0)
        MyBase.New(width, height, bgColor, edgeColor)
        xAx = New Axis(Me, True)
        yAx = New Axis(Me, False)
        plot = New PlotArea(0, 0, width, height)
    End Sub

    Friend ReadOnly Property Area As PlotArea
        Get
            Return plot
        End Get
    End Property

    Public Function xAxis() As Axis
        Return xAx
    End Function

    Public Function yAxis() As Axis
        Return yAx
    End Function

    Public Function setPlotArea(x As Integer, y As Integer, width As Integer, height As Integer, Optional bgColor As Integer = -1, Optional altBgColor As Integer = -1, Optional edgeColor As Integer = -1, Optional hGridColor As Integer = -1, Optional vGridColor As Integer = -1) As PlotArea
        plot = New PlotArea(x, y, width, height)
        plot.bgColor = bgColor
        plot.altBgColor = altBgColor
        plot.edgeColor = edgeColor
        plot.hGridColor = hGridColor
        plot.vGridColor = vGridColor
        Return plot
    End Function

    ''' <summary>The x axis runs vertically and the y axis horizontally from now on.</summary>
    Public Sub swapXY()
        swapped = True
    End Sub

    Public Sub setYAxisOnRight()
        yOnRight = True
    End Sub

    Private Function Added(Of T As Layer)(l As T) As T
        layers.Add(l)
        Return l
    End Function

    Public Function addLineLayer() As LineLayer
        Return Added(New LineLayer())
    End Function

    Public Function addBarLayer(data As Double(), colors As Integer()) As BarLayer
        ' One data set whose bars take their colours from colors, one by one.
        Dim l As New BarLayer(0)
        l.addDataSet(data, If(colors IsNot Nothing AndAlso colors.Length > 0, colors(0), -1))
        Return Added(l)
    End Function

    Public Function addBarLayer2(dataCombineMethod As Integer, Optional gap As Integer = 0) As BarLayer
        Return Added(New BarLayer(dataCombineMethod))
    End Function

    Public Function addScatterLayer(xData As Double(), yData As Double(), name As String, symbol As Integer, symbolSize As Integer, fillColor As Integer, Optional edgeColor As Integer = -1) As ScatterLayer
        Dim l As New ScatterLayer(xData)
        l.addDataSet(yData, fillColor, name).setDataSymbol(symbol, symbolSize)
        Return Added(l)
    End Function

    Public Function addTrendLayer(data As Double(), color As Integer, Optional name As String = "") As TrendLayer
        Dim l As New TrendLayer(Nothing)
        l.addDataSet(data, color, name)
        Return Added(l)
    End Function

    Public Function addTrendLayer(xData As Double(), yData As Double(), color As Integer, name As String) As TrendLayer
        Dim l As New TrendLayer(xData)
        l.addDataSet(yData, color, name)
        Return Added(l)
    End Function

    Public Function addBoxLayer(boxTop As Double(), boxBottom As Double(), color As Integer, name As String) As BoxWhiskerLayer
        Dim l As New BoxWhiskerLayer()
        l.addDataSet(boxTop, color, name)
        l.addDataSet(boxBottom, color)
        Return Added(l)
    End Function

    Public Function addBoxWhiskerLayer2(boxTop As Double(), boxBottom As Double(), maxData As Double(), minData As Double(), midData As Double(), Optional colors As Integer() = Nothing) As BoxWhiskerLayer
        Dim l As New BoxWhiskerLayer()
        For Each d As Double() In New Double()() {boxTop, boxBottom, maxData, minData, midData}
            If d IsNot Nothing Then l.addDataSet(d, -1)
        Next
        Return Added(l)
    End Function

End Class

''' <summary>A pie chart: one sector per value.</summary>
Public Class PieChart
    Inherits BaseChart

    Private data As Double() = New Double() {}
    Private labels As String() = New String() {}
    Private centerX, centerY, radius As Integer
    Private labelFormat As String = ""
    Private labelStyle As TextBox

    Public Sub New(width As Integer, height As Integer, bgColor As Integer, edgeColor As Integer, raisedEffect As Integer)
        MyBase.New(width, height, bgColor, edgeColor)
    End Sub

    Public Sub setPieSize(x As Integer, y As Integer, r As Integer)
        centerX = x
        centerY = y
        radius = r
    End Sub

    Public Sub setData(data As Double(), labels As String())
        Me.data = If(data, New Double() {})
        Me.labels = If(labels, New String() {})
    End Sub

    Public Sub setLabelFormat(formatString As String)
        labelFormat = formatString
    End Sub

    Public Function setLabelStyle(font As String, fontSize As Double) As TextBox
        labelStyle = New TextBox("", font, fontSize, 0)
        Return labelStyle
    End Function

    Public Sub setSectorStyle(shadingMethod As Integer, edgeColor As Integer, edgeWidth As Integer)
    End Sub

End Class

''' <summary>A canvas that holds several charts side by side.</summary>
Public Class MultiChart
    Inherits BaseChart

    Private ReadOnly charts As New List(Of BaseChart)

    ''' <summary>A canvas with a white background.</summary>
    Public Sub New(width As Integer, height As Integer)
        MyBase.New(width, height, &HFFFFFF, Chart.Transparent)
    End Sub

    Public Sub addChart(x As Integer, y As Integer, c As BaseChart)
        charts.Add(c)
    End Sub

End Class
