''' <summary>
''' Contact person of a customer (KNVK). Lists are filled from the tab-separated rows of
''' CIS.CUSTOMER_CONTACTS through fill_contact_from_interface; read loads one contact in full for
''' the contact screen.
''' </summary>
Public Class contact
    Inherits S10_contact

    ''' <summary>
    ''' Phone or fax number for display: trimmed, with runs of blanks reduced to one. Nothing
    ''' gives "".
    ''' </summary>
    Public Shared Function full_phone_number_out(ByVal number As String) As String
        Return phone_number_out(number)
    End Function

    ''' <summary>
    ''' Mobile number for display, formatted like full_phone_number_out.
    ''' </summary>
    Public Shared Function mobile_phone_number_out(ByVal number As String) As String
        Return phone_number_out(number)
    End Function

    Private Shared Function phone_number_out(ByVal number As String) As String
        If number Is Nothing Then Return ""
        Return String.Join(" ", number.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>
    ''' Fills the contact from one CIS.CUSTOMER_CONTACTS row. Field order: partner, customer, last
    ''' name, first name, form of address, phone, mobile, fax, function, e-mail, department,
    ''' function code, authority, VIP flag, valid flag ("X", the field veltemex checks in
    ''' valid_contact_from_interface), language. Missing trailing fields are taken as "".
    ''' </summary>
    Public Sub fill_contact_from_interface(ByVal fields() As String)
        partner = field_at(fields, 0)
        parnr = partner
        customer = field_at(fields, 1)
        lastname = field_at(fields, 2)
        firstname = field_at(fields, 3)
        title_p = field_at(fields, 4)
        tel1_numbr = field_at(fields, 5)
        telm_numbr = field_at(fields, 6)
        fax_number = field_at(fields, 7)
        [function] = field_at(fields, 8)
        lfunction = [function]
        email = field_at(fields, 9)
        department = field_at(fields, 10)
        pafkt = field_at(fields, 11)
        parvo = field_at(fields, 12)
        pavip = field_at(fields, 13)
        valid = field_at(fields, 14)
        langu = field_at(fields, 15)
        fullname = (firstname & " " & lastname).Trim
    End Sub

    Private Shared Function field_at(ByVal fields() As String, ByVal i As Integer) As String
        If fields Is Nothing OrElse i >= fields.Length Then Return ""
        Return fields(i).Trim
    End Function

    ''' <summary>
    ''' Opens the contact screen: the contact is tied to the session object, a new contact gets
    ''' the session language, and the text types of contacts are offered.
    ''' </summary>
    Public Sub start()
        If mys10cis Is Nothing Then mys10cis = veltemex.mys10cis
        If partner = "" AndAlso langu = "" Then
            langu = ic.Session().SAPLanguageInt
        End If
        read_text_types()
    End Sub

    ''' <summary>
    ''' Reads the contact (keys partner and customer) with its visiting times, and lists one text
    ''' entry per contact text type for CIS.CONTACT_TEXT.
    ''' </summary>
    Public Sub read()
        ic.RfcDatabaseRead(True, False, "")
        fullname = (firstname & " " & lastname).Trim
        read_text_types()
        texts.Clear()
        For Each t As ttxit In tdidx_all
            Dim ct As contacttext = CType(texts.AddNew, contacttext)
            ct.tdid = t.tdid
            ct.tdtitle = t.tdtext
        Next
    End Sub

    ''' <summary>
    ''' Text types of object KNVK in the session language, read once per contact object.
    ''' </summary>
    Private Sub read_text_types()
        If tdidx_all.Count > 0 Then Exit Sub
        tdidx_all.RfcDatabaseSelect("TDOBJECT = 'KNVK'")
        For i As Integer = tdidx_all.Count - 1 To 0 Step -1
            If CType(tdidx_all(i), ttxit).tdspras <> ic.Session().SAPLanguageInt Then tdidx_all.RemoveAt(i)
        Next
    End Sub

End Class
