''' <summary>
''' Builds two HTML-encoded address strings from the company's name, street, postcode, city, phone
''' and fax: a single line joined with commas, and a multi-line form separated by &lt;br&gt;.
''' </summary>
Public Class company
    Inherits S10_company

    ' Build address strings

    Public Sub build_companyaddress()

        ' The small address string is always with commas between data items
        address_small_html = html_text(firmenname)
        address_small_html += add_string_cond(html_text(strasse))
        ' Empty parts add nothing, e.g. name "N", street "S 1", postcode "123", city "C" give "N,
        ' S 1, 123 C".
        address_small_html += add_string_cond(html_text(Trim(postleitzahl + " " + ort)))

        ' The normal address string uses newlines
        address_normal_html = html_text(firmenname) + "<br>"
        address_normal_html += html_text(strasse) + "<br>"
        address_normal_html += add_with_newline_cond(html_text(postleitzahl + " " + ort))
        address_normal_html += "<br>"
        ' The localized label is added only when the formatted number is non-empty.
        address_normal_html += add_with_newline_cond(html_text(contact.full_phone_number_out(telefon1)), ic.MessageText("TEXTSTRING_TELEFON") + " ")
        address_normal_html += add_with_newline_cond(html_text(contact.full_phone_number_out(fax1)), ic.MessageText("TEXTSTRING_FAX") + " ")

    End Sub

    Private Function html_text(ByVal s As String) As String
        ' Nothing becomes "", so the concatenations and the empty checks in the helpers work.
        If s Is Nothing Then Return ""
        Return System.Net.WebUtility.HtmlEncode(s)
    End Function

    Function add_string_cond(s As String) As String
        If s <> "" Then Return ", " + s
        Return ""
    End Function

    Function add_with_newline_cond(ByVal s As String, Optional pre As String = "") As String
        If s <> "" Then Return pre + s + "<br>"
        Return ""
    End Function

End Class
