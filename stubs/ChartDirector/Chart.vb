' Stand-in for the ChartDirector chart library (a chart renderer that cannot be had here).
' It keeps what the charts' code sets and adds, so that code runs through to the end;
' makeImage gives an image of the chart's size that holds only the background colour (nothing
' of the chart itself is drawn), and Axis.getHTMLImageMap builds its areas from the axis labels.
' Only the types and members that 001 and 006 call are here.

''' <summary>
''' Shared helpers and constants of the library. Colours are Integers of the form &amp;HAARRGGBB,
''' where an alpha byte of FF means fully transparent.
''' </summary>
Public Class Chart

    ' Colour constants, with the values the callers also write out as literals.
    Public Const Transparent As Integer = &HFF000000
    Public Const LineColor As Integer = &HFFFF0001
    Public Const DataColor As Integer = &HFFFF0008

    ' Alignments, laid out like a numeric keypad (7 8 9 / 4 5 6 / 1 2 3).
    Public Const TopLeft As Integer = 7
    Public Const Center As Integer = 5

    ' Data symbol and bar layout ids.
    Public Const SquareSymbol As Integer = 1
    Public Const Side As Integer = 3

    ' Shape ids returned by CrossShape and Cross2Shape.
    Private Const CrossShapeId As Integer = 20
    Private Const Cross2ShapeId As Integer = 21

    ' Label filter ids returned by the filter functions.
    Private Const AllPassFilterId As Integer = 1
    Private Const StartOfDayFilterId As Integer = 2
    Private Const StartOfMonthFilterId As Integer = 3
    Private Const StartOfYearFilterId As Integer = 4

    Private Shared licenseCode As String = ""

    ''' <summary>Keeps the licence code; the stand-in checks nothing with it.</summary>
    Public Shared Sub setLicenseCode(code As String)
        licenseCode = code
    End Sub

    ''' <summary>A date as chart time: seconds since 1 January of the year 1.</summary>
    Public Shared Function CTime(d As Date) As Double
        Return d.Ticks / TimeSpan.TicksPerSecond
    End Function

    ''' <summary>Each date of the array as chart time; Nothing stays Nothing.</summary>
    Public Shared Function CTime(d As Date()) As Double()
        If d Is Nothing Then Return Nothing
        Dim result(d.Length - 1) As Double
        For i As Integer = 0 To d.Length - 1
            result(i) = CTime(d(i))
        Next
        Return result
    End Function

    Public Shared Function CrossShape() As Integer
        Return CrossShapeId
    End Function

    Public Shared Function Cross2Shape() As Integer
        Return Cross2ShapeId
    End Function

    Public Shared Function AllPassFilter() As Integer
        Return AllPassFilterId
    End Function

    Public Shared Function StartOfDayFilter() As Integer
        Return StartOfDayFilterId
    End Function

    Public Shared Function StartOfMonthFilter() As Integer
        Return StartOfMonthFilterId
    End Function

    Public Shared Function StartOfYearFilter() As Integer
        Return StartOfYearFilterId
    End Function

    ''' <summary>The System.Drawing colour of a chart colour (alpha FF is transparent).</summary>
    Friend Shared Function ToColor(c As Integer) As System.Drawing.Color
        Dim alpha As Integer = (c >> 24) And &HFF
        Return System.Drawing.Color.FromArgb(255 - alpha, (c >> 16) And &HFF, (c >> 8) And &HFF, c And &HFF)
    End Function

End Class
