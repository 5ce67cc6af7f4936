' Stand-in for the ChartDirector chart library: the axis of an XYChart. It keeps its labels,
' scale and formats; getHTMLImageMap gives one area per label, placed along the plot area.

Imports System.Collections.Generic
Imports System.Net
Imports System.Text

Public Class Axis

    Private ReadOnly owner As XYChart
    Private ReadOnly isXAxis As Boolean
    Private labels As String() = New String() {}
    Private labelStep As Integer = 1
    Private reversed As Boolean = False
    Private tickOffset As Double = 0
    Private labelFormat As String = ""
    Private title As TextBox
    Private labelStyle As TextBox
    Private lowerLimit As Double = Double.NaN
    Private upperLimit As Double = Double.NaN
    Private majorTickInc As Double = 0
    Private ReadOnly multiFormats As New List(Of KeyValuePair(Of Integer, String))
    Private ReadOnly marks As New List(Of Mark)
    Private ReadOnly zones As New List(Of Double())

    Friend Sub New(owner As XYChart, isXAxis As Boolean)
        Me.owner = owner
        Me.isXAxis = isXAxis
    End Sub

    Public Function setTitle(text As String, Optional font As String = "", Optional fontSize As Double = 8) As TextBox
        title = New TextBox(text, font, fontSize, 0)
        Return title
    End Function

    ''' <summary>Text labels, one per position; the returned box styles them.</summary>
    Public Function setLabels(labels As String()) As TextBox
        Me.labels = If(labels, New String() {})
        labelStyle = New TextBox("", "", 8, 0)
        Return labelStyle
    End Function

    Public Function setLabelStyle(font As String, fontSize As Double) As TextBox
        labelStyle = New TextBox("", font, fontSize, 0)
        Return labelStyle
    End Function

    Public Sub setLabelStep(majorTickStep As Integer)
        labelStep = majorTickStep
    End Sub

    Public Sub setLabelFormat(formatString As String)
        labelFormat = formatString
    End Sub

    Public Sub setMultiFormat(filter1 As Integer, format1 As String, Optional filter2 As Integer = 0, Optional format2 As String = Nothing)
        multiFormats.Clear()
        multiFormats.Add(New KeyValuePair(Of Integer, String)(filter1, format1))
        If format2 IsNot Nothing Then multiFormats.Add(New KeyValuePair(Of Integer, String)(filter2, format2))
    End Sub

    Public Sub setAutoScale(topExtension As Double, bottomExtension As Double, Optional zeroAffinity As Double = 0.8)
    End Sub

    Public Sub setTickDensity(majorTickSpacing As Integer, Optional minorTickSpacing As Integer = -1)
    End Sub

    ''' <summary>A date scale from lowerLimit to upperLimit, with ticks every majorTickInc seconds.</summary>
    Public Sub setDateScale(lowerLimit As Date, upperLimit As Date, Optional majorTickInc As Double = 0)
        Me.lowerLimit = Chart.CTime(lowerLimit)
        Me.upperLimit = Chart.CTime(upperLimit)
        Me.majorTickInc = majorTickInc
    End Sub

    Public Sub setReverse()
        reversed = True
    End Sub

    Public Sub setTickOffset(offset As Double)
        tickOffset = offset
    End Sub

    Public Sub setColors(axisColor As Integer)
    End Sub

    Public Function addMark(value As Double, lineColor As Integer, text As String, font As String, fontSize As Double) As Mark
        Dim m As New Mark(value, lineColor, text, font, fontSize)
        marks.Add(m)
        Return m
    End Function

    Public Sub addZone(startValue As Double, endValue As Double, color As Integer)
        zones.Add(New Double() {startValue, endValue, color})
    End Sub

    ''' <summary>
    ''' One &lt;area&gt; per label. Each label owns an equal band along the plot area: rows when
    ''' the axis runs vertically (the x axis after swapXY), columns otherwise; the band reaches
    ''' from the plot area to the chart's edge on the axis side. In queryFormat and extraAttr,
    ''' {value} stands for the label (HTML-encoded). An empty url gives areas without href.
    ''' </summary>
    Public Function getHTMLImageMap(url As String, queryFormat As String, extraAttr As String) As String
        Dim n As Integer = labels.Length
        If n = 0 Then Return ""
        Dim area As PlotArea = owner.Area
        ' The x axis runs vertically only after swapXY, the y axis only without it.
        Dim vertical As Boolean = (isXAxis = owner.swapped)
        ' Only the y axis moves to the far side (right, or top once swapped).
        Dim farSide As Boolean = (Not isXAxis) AndAlso owner.yOnRight
        Dim html As New StringBuilder()
        For i As Integer = 0 To n - 1
            Dim band As Integer = If(reversed, n - 1 - i, i)
            Dim x1, y1, x2, y2 As Integer
            If vertical Then
                y1 = area.Top + CInt(Math.Floor(area.AreaHeight * band / n))
                y2 = area.Top + CInt(Math.Floor(area.AreaHeight * (band + 1) / n))
                If farSide Then
                    x1 = area.Left + area.AreaWidth : x2 = owner.Width
                Else
                    x1 = 0 : x2 = area.Left
                End If
            Else
                x1 = area.Left + CInt(Math.Floor(area.AreaWidth * band / n))
                x2 = area.Left + CInt(Math.Floor(area.AreaWidth * (band + 1) / n))
                If farSide Then
                    y1 = 0 : y2 = area.Top
                Else
                    y1 = area.Top + area.AreaHeight : y2 = owner.Height
                End If
            End If
            Dim value As String = WebUtility.HtmlEncode(If(labels(i), ""))
            html.Append("<area shape=""rect"" coords=""" & x1 & "," & y1 & "," & x2 & "," & y2 & """")
            If url <> "" Then
                Dim query As String = If(queryFormat, "").Replace("{value}", value)
                html.Append(" href=""" & url & If(query <> "", If(url.Contains("?"), "&", "?") & query, "") & """")
            End If
            If extraAttr <> "" Then html.Append(" " & extraAttr.Replace("{value}", value))
            html.Append(">" & vbCrLf)
        Next
        Return html.ToString()
    End Function

End Class
