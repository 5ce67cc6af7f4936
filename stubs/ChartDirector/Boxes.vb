' Stand-in for the ChartDirector chart library: text boxes, legend, plot area and axis marks.
' They keep what the code sets; nothing is drawn.

Imports System.Collections.Generic

''' <summary>A piece of text on the chart (title, axis title, labels) and its style.</summary>
Public Class TextBox

    Protected text As String
    Protected font As String
    Protected fontSize As Double
    Protected fontColor As Integer
    Protected bgColor As Integer = Chart.Transparent
    Protected edgeColor As Integer = Chart.Transparent
    Protected alignment As Integer = 0
    Protected angle As Double = 0
    Protected margins As Integer() = New Integer() {0, 0, 0, 0}

    Friend Sub New(text As String, font As String, fontSize As Double, fontColor As Integer)
        Me.text = text
        Me.font = font
        Me.fontSize = fontSize
        Me.fontColor = fontColor
    End Sub

    Public Sub setBackground(color As Integer, Optional edgeColor As Integer = -1)
        bgColor = color
        If edgeColor <> -1 Then Me.edgeColor = edgeColor
    End Sub

    Public Sub setMargin2(leftMargin As Integer, rightMargin As Integer, topMargin As Integer, bottomMargin As Integer)
        margins = New Integer() {leftMargin, rightMargin, topMargin, bottomMargin}
    End Sub

    Public Sub setFontAngle(angle As Double)
        Me.angle = angle
    End Sub

    Public Sub setAlignment(alignment As Integer)
        Me.alignment = alignment
    End Sub

End Class

''' <summary>The legend: a key per named data set, plus the keys added by hand.</summary>
Public Class LegendBox
    Inherits TextBox

    Private ReadOnly x, y, noOfCols As Integer
    Private legendWidth As Integer = 0
    Private keyBorderColor As Integer = -1
    Private ReadOnly keys As New List(Of KeyValuePair(Of String, Integer))

    Friend Sub New(x As Integer, y As Integer, noOfCols As Integer, font As String, fontSize As Double)
        MyBase.New("", font, fontSize, 0)
        Me.x = x
        Me.y = y
        Me.noOfCols = noOfCols
    End Sub

    Public Sub addKey(text As String, color As Integer)
        keys.Add(New KeyValuePair(Of String, Integer)(text, color))
    End Sub

    Public Sub setWidth(width As Integer)
        legendWidth = width
    End Sub

    Public Sub setKeyBorder(edgeColor As Integer)
        keyBorderColor = edgeColor
    End Sub

End Class

''' <summary>The plot area of an XYChart: its place on the chart and its colours.</summary>
Public Class PlotArea

    Friend ReadOnly Left, Top, AreaWidth, AreaHeight As Integer
    Friend bgColor, altBgColor, edgeColor, hGridColor, vGridColor As Integer
    Private gridWidths As Integer() = New Integer() {1, 1, 1, 1}

    Friend Sub New(x As Integer, y As Integer, width As Integer, height As Integer)
        Left = x
        Top = y
        AreaWidth = width
        AreaHeight = height
    End Sub

    Public Sub setGridWidth(hGridWidth As Integer, vGridWidth As Integer, minorHGridWidth As Integer, minorVGridWidth As Integer)
        gridWidths = New Integer() {hGridWidth, vGridWidth, minorHGridWidth, minorVGridWidth}
    End Sub

End Class

''' <summary>A line across the plot area at one value of an axis, with its text.</summary>
Public Class Mark
    Inherits TextBox

    Private ReadOnly value As Double
    Private ReadOnly lineColor As Integer

    Friend Sub New(value As Double, lineColor As Integer, text As String, font As String, fontSize As Double)
        MyBase.New(text, font, fontSize, 0)
        Me.value = value
        Me.lineColor = lineColor
    End Sub

End Class
