' Stand-in for the HiQPdf HTML-to-PDF converter (which cannot be had here). It renders no
' HTML: ConvertHtmlToFile writes a valid PDF that holds the text of the HTML without markup,
' in Helvetica, on pages of the document's size and margins, with the footer that the
' document's Footer sets up. Only the types and members that 006 calls are here.

Imports System.Collections.Generic
Imports System.IO

''' <summary>The converter: document settings, then one call that writes the PDF.</summary>
Public Class HtmlToPdf

    Private ReadOnly doc As New PdfDocumentControl()

    ''' <summary>The licence serial number. The stand-in keeps it and checks nothing.</summary>
    Public Property SerialNumber As String = ""

    ''' <summary>Width in pixels of the browser window the HTML would be laid out in.</summary>
    Public Property BrowserWidth As Integer = 1200

    Public ReadOnly Property Document As PdfDocumentControl
        Get
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' Writes the PDF of htmlCode to pdfFile. baseUrl would resolve the page's relative links
    ''' (style sheets, images); the stand-in loads none of them.
    ''' </summary>
    Public Sub ConvertHtmlToFile(htmlCode As String, baseUrl As String, pdfFile As String)
        File.WriteAllBytes(pdfFile, PdfWriter.TextPdf(PdfWriter.HtmlText(htmlCode), doc))
    End Sub

End Class

''' <summary>Settings of the PDF document to be made.</summary>
Public Class PdfDocumentControl

    Private ReadOnly docFooter As New PdfDocumentFooter()

    Public Property PageSize As PdfPageSize = PdfPageSize.A4
    Public Property PageOrientation As PdfPageOrientation = PdfPageOrientation.Portrait
    ''' <summary>Whether fonts are embedded; the stand-in uses Helvetica, which is never embedded.</summary>
    Public Property FontEmbedding As Boolean = True
    Public Property Margins As New PdfMargins(0, 0, 0, 0)

    Public ReadOnly Property Footer As PdfDocumentFooter
        Get
            Return docFooter
        End Get
    End Property

End Class

Public Enum PdfPageOrientation
    Portrait = 0
End Enum

''' <summary>A page size in points (1/72 inch).</summary>
Public Class PdfPageSize

    Public Shared ReadOnly A4 As New PdfPageSize(595, 842)

    Friend ReadOnly Width As Single
    Friend ReadOnly Height As Single

    Private Sub New(width As Single, height As Single)
        Me.Width = width
        Me.Height = height
    End Sub

End Class

''' <summary>Page margins in points.</summary>
Public Class PdfMargins

    Friend ReadOnly Left, Right, Top, Bottom As Single

    Public Sub New(left As Single, right As Single, top As Single, bottom As Single)
        Me.Left = left
        Me.Right = right
        Me.Top = top
        Me.Bottom = bottom
    End Sub

End Class

''' <summary>The footer of every page: an area of Height points above the bottom margin.</summary>
Public Class PdfDocumentFooter

    Private ReadOnly texts As New List(Of PdfText)

    Public Property Enabled As Boolean = False
    Public Property Height As Single = 50

    ''' <summary>Adds a text to the footer of every page.</summary>
    Public Sub Layout(text As PdfText)
        texts.Add(text)
    End Sub

    Friend ReadOnly Property Items As List(Of PdfText)
        Get
            Return texts
        End Get
    End Property

End Class

''' <summary>
''' A line of text at (x, y) points from the top left of its area. In the text, {CrtPage} and
''' {PageCount} stand for the page's number and the number of pages.
''' </summary>
Public Class PdfText

    Friend ReadOnly X, Y As Single
    Friend ReadOnly Text As String
    Friend ReadOnly FontSize As Single

    Public Property HorizontalAlign As PdfTextHAlign = PdfTextHAlign.Left

    ''' <summary>Only the size of the font counts: the stand-in writes every text in Helvetica.</summary>
    Public Sub New(x As Single, y As Single, text As String, font As System.Drawing.Font)
        Me.X = x
        Me.Y = y
        Me.Text = If(text, "")
        FontSize = font.SizeInPoints
    End Sub

End Class

Public Enum PdfTextHAlign
    Left = 0
    Right = 2
End Enum
