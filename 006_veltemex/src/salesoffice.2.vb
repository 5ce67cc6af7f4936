' Checks for and fetches sales-office address data through two RFC requests, then turns the fields
' into short and multi-line HTML. Both RFC methods clear rfc_input and rfc_output and refill
' rfc_input with kunnr, vkorg, vtweg and spart in that order. They then call
' ic.RfcExecuteDeferredCalls before splitting each row of rfc_output at tabs. build_companyaddress
' encodes the fields that rfc_get_address fills, so it only carries data when it runs after that
' method.
Imports System.Web
Public Class salesoffice
    Inherits S10_salesoffice

    Public Function rfc_has_address(kunnr As String, vkorg As String, vtweg As String, spart As String) As Boolean
        Dim addressline As String = ""
        Dim addressl() As String

        rfc_input.Clear()
        rfc_output.Clear()
        Dim l As simplestring
        l = rfc_input.AddNew
        l.content = kunnr
        l = rfc_input.AddNew
        l.content = vkorg
        l = rfc_input.AddNew
        l.content = vtweg
        l = rfc_input.AddNew
        l.content = spart
        ic.RfcRequest("CIS.VKBUR_CHECK_ADDRESS", "S", rfc_input, rfc_output, True, "check_sales_office_address") 'rfc_output is here still a table!
        ic.RfcExecuteDeferredCalls(rfcmessages)
        ' Each pass overwrites addressline, so only the first column of the last row counts. No
        ' rows leave it empty and give False.
        For Each l In rfc_output
            addressl = l.content.Split(vbTab)
            addressline = addressl(0).Trim
        Next

        If addressline.Trim <> "" Then
            rfc_has_address = True
        Else
            rfc_has_address = False
        End If
    End Function
    ''' <summary>
    ''' If there is no address, then the 'salesoffice' object must be still empty
    ''' </summary>
    Public Sub rfc_get_address(kunnr As String, vkorg As String, vtweg As String, spart As String)
        Dim addressl() As String
        rfc_input.Clear()
        rfc_output.Clear()
        Dim l As simplestring
        l = rfc_input.AddNew
        l.content = kunnr
        l = rfc_input.AddNew
        l.content = vkorg
        l = rfc_input.AddNew
        l.content = vtweg
        l = rfc_input.AddNew
        l.content = spart
        ic.RfcRequest("CIS.VKBUR_GET_ADDRESS", "S", rfc_input, rfc_output, True, "get_sales_office_address") 'rfc_output is here still a table!
        ic.RfcExecuteDeferredCalls(rfcmessages)
        ' Each row needs at least seven tab-separated columns. With several rows the last one
        ' wins, and no rows leave the fields unchanged.
        For Each l In rfc_output
            addressl = l.content.Split(vbTab)
            firmenname = addressl(0).Trim
            ort = addressl(1).Trim
            postleitzahl = addressl(2).Trim
            strasse = addressl(3).Trim & " " & addressl(4).Trim
            telefon1 = addressl(5).Trim
            fax1 = addressl(6).Trim
        Next
    End Sub
    Public Sub build_companyaddress()
        address_small_html = HttpUtility.HtmlEncode(firmenname)
        ' The short form joins the non-empty parts with commas, for example "Name, Street 5, 12345
        ' Town".
        address_small_html &= add_string_cond(HttpUtility.HtmlEncode(Trim(strasse)))
        address_small_html &= add_string_cond(HttpUtility.HtmlEncode(Trim(postleitzahl & " " & ort)))

        address_normal_html = HttpUtility.HtmlEncode(firmenname) & "<br>"
        address_normal_html &= HttpUtility.HtmlEncode(strasse) & "<br>"
        ' The street line and the line after the postcode always end in <br>. Phone and fax lines
        ' appear only when non-empty, each prefixed by its message-text label.
        address_normal_html &= add_with_newline_cond(HttpUtility.HtmlEncode(postleitzahl & " " & ort))
        address_normal_html &= "<br>"
        address_normal_html &= add_with_newline_cond(contact.full_phone_number_out(telefon1), ic.MessageText("TEXTSTRING_TELEFON") & " ")
        address_normal_html &= add_with_newline_cond(contact.full_phone_number_out(fax1), ic.MessageText("TEXTSTRING_FAX") & " ")
    End Sub
    Public Function add_string_cond(s As String) As String
        If s <> "" Then
            Return ", " & s
        Else
            Return ""
        End If
    End Function
    Public Function add_with_newline_cond(s As String, Optional pre As String = "") As String
        If s <> "" Then
            Return pre & s & "<br>"
        Else
            Return ""
        End If
    End Function
End Class
