' Stand-in for the ChartDirector chart library: the layers of an XYChart and their data sets.
' They keep the data and styles given; nothing is drawn.

Imports System.Collections.Generic

''' <summary>A series of values in a layer, with its colour, name and symbol.</summary>
Public Class DataSet

    Private ReadOnly data As Double()
    Private ReadOnly color As Integer
    Private ReadOnly name As String
    Private symbol As Integer = 0
    Private symbolSize As Integer = 0

    Friend Sub New(data As Double(), color As Integer, name As String)
        Me.data = If(data, New Double() {})
        Me.color = color
        Me.name = name
    End Sub

    Public Sub setDataSymbol(symbol As Integer, size As Integer)
        Me.symbol = symbol
        symbolSize = size
    End Sub

End Class

''' <summary>What every layer has: data sets, line width, labels, image map setting.</summary>
Public Class Layer

    Protected ReadOnly dataSets As New List(Of DataSet)
    Protected lineWidth As Integer = 1
    Protected imageMapFormat As String = ""
    Protected dataLabelStyle As TextBox
    Protected borderColor As Integer = -1
    Protected dataWidth As Integer = 0
    Protected legendOrder As Integer = 0

    Public Function addDataSet(data As Double(), color As Integer, Optional name As String = "") As DataSet
        Dim d As New DataSet(data, color, name)
        dataSets.Add(d)
        Return d
    End Function

    Public Sub setLineWidth(w As Integer)
        lineWidth = w
    End Sub

    ''' <summary>The area format of this layer in the chart's image map ("{disable}": none).</summary>
    Public Sub setHTMLImageMap(url As String)
        imageMapFormat = url
    End Sub

    Public Function setDataLabelStyle(font As String, fontSize As Double) As TextBox
        dataLabelStyle = New TextBox("", font, fontSize, 0)
        Return dataLabelStyle
    End Function

    Public Sub setBorderColor(color As Integer)
        borderColor = color
    End Sub

    Public Sub setDataWidth(width As Integer)
        dataWidth = width
    End Sub

    Public Sub setLegendOrder(dataSetOrder As Integer)
        legendOrder = dataSetOrder
    End Sub

End Class

Public Class LineLayer
    Inherits Layer
End Class

''' <summary>Bars; dataCombineMethod says how the data sets' bars stand (stacked, side by side).</summary>
Public Class BarLayer
    Inherits Layer

    Private ReadOnly dataCombineMethod As Integer
    Private aggregateLabelStyle As TextBox

    Friend Sub New(dataCombineMethod As Integer)
        Me.dataCombineMethod = dataCombineMethod
    End Sub

    Public Function setAggregateLabelStyle(font As String, fontSize As Double) As TextBox
        aggregateLabelStyle = New TextBox("", font, fontSize, 0)
        Return aggregateLabelStyle
    End Function

End Class

''' <summary>Symbols at (x, y) points; without x values the points stand at 0, 1, 2, …</summary>
Public Class ScatterLayer
    Inherits Layer

    Private ReadOnly xData As Double()

    Friend Sub New(xData As Double())
        Me.xData = xData
    End Sub

End Class

''' <summary>The regression line through its data.</summary>
Public Class TrendLayer
    Inherits Layer

    Private ReadOnly xData As Double()

    Friend Sub New(xData As Double())
        Me.xData = xData
    End Sub

End Class

''' <summary>Boxes between two series (top and bottom), with optional whiskers.</summary>
Public Class BoxWhiskerLayer
    Inherits Layer
End Class
