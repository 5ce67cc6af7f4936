Imports System.Web

''' <summary>
''' Rebate agreement of the customer (list row from CIS.AGREEMENTS).
''' </summary>
Public Class agreement
    Inherits S10_agreement

    ''' <summary>
    ''' Builds the detail view of the agreement: number, type, text and validity.
    ''' </summary>
    Public Sub read_agreement_details()
        Dim sb As New System.Text.StringBuilder
        sb.Append("<table style='font-size:13px;'>")
        sb.Append(detail_row(ic.MessageText("TEXTSTRING_DOCNUMBER"), knuma.TrimStart("0"c)))
        sb.Append(detail_row(ic.MessageText("TEXTSTRING_TYPE"), boart))
        sb.Append(detail_row(ic.MessageText("TEXTSTRING_TEXT"), botext))
        sb.Append(detail_row(ic.MessageText("TEXTSTRING_VALID"), veltemex.mys10cis.formatDate(CStr(datab)) & " - " & veltemex.mys10cis.formatDate(CStr(datbi))))
        sb.Append("</table>")
        agreement_html = sb.ToString
    End Sub

    Private Function detail_row(ByVal label As String, ByVal value As String) As String
        Return "<tr><td class='label' style='width:180px; vertical-align:top;'>" & HttpUtility.HtmlEncode(label) &
            "</td><td>" & HttpUtility.HtmlEncode(value) & "</td></tr>"
    End Function

End Class
